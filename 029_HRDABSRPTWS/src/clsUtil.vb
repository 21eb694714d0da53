' Shared helpers for a Windows Forms client: thread culture setup, fallbacks for empty, zero and
' null values, builders of OR-joined condition text, number and month spelling, and small
' DataTable and DataGridView tools. No helper keeps state between calls. The four RefParser
' functions run one two-step pipeline. First, every trimmed, non-empty, ';'-separated piece from
' every TextBox line is gathered, newest first, into one string. Then that string is split again,
' and each piece becomes a clause with its single quotes doubled. Terbilang depends on Num2Word
' and on the thread culture's decimal point.
Imports System.Globalization
Imports System.Threading
Imports System.IO

Public Class clsUtil

    ''' <summary>
    ''' Builds an en-GB culture that ignores the user's own Windows overrides, and clones it so it
    ''' can be edited. Only the calling thread's CurrentCulture changes, not its UI culture or any
    ''' other thread. Afterwards 1234.5 formatted with "N" reads 1,234.5000.
    ''' </summary>
    Public Shared Function SetLocalization() As Boolean

        Dim customCulture As New System.Globalization.CultureInfo("en-GB", False)
        Dim newCulture As CultureInfo = customCulture.Clone()
        newCulture.DateTimeFormat.AMDesignator = "a.m."
        newCulture.DateTimeFormat.DateSeparator = "/"
        newCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        newCulture.NumberFormat.CurrencySymbol = "$"
        newCulture.NumberFormat.NumberDecimalDigits = 4

        Thread.CurrentThread.CurrentCulture = newCulture

    End Function

    Public Shared Function IsEmptyText(ByVal value As String, ByVal value_if_empty As String) As String
        ' The VB string = treats Nothing as equal to "", so both give value_if_empty; text such as
        ' " " is not empty and comes back unchanged.
        If value = "" Then Return value_if_empty Else Return value
    End Function

    ''' <summary>
    ''' Lines "ab; cd" and "ef" gather to "ef;cd;ab;" and give "name Like '%ef%'  OR name Like
    ''' '%cd%'  OR name Like '%ab%' ", so the clauses run in reverse order of entry.
    ''' </summary>
    Public Shared Function RefParserLike(ByVal txtField As String, ByVal txtSearchRef As System.Windows.Forms.TextBox) As String
        Dim arStringRef() As String

        Dim i, j As Integer
        Dim result As String = ""

        Dim plus_criteria As String = ""

        ' STEP 1: KUMPULKAN NILAI
        Dim s1 As String
        For i = 0 To txtSearchRef.Lines.Length - 1
            s1 = txtSearchRef.Lines(i)

            arStringRef = Nothing
            arStringRef = s1.Split(";")
            For j = 0 To arStringRef.Length - 1
                Dim s2 As String
                s2 = Trim(arStringRef(j))

                If s2 <> "" Then
                    ' Prepending leaves a trailing ';', which splits into an empty last element
                    ' that step 2 skips.
                    result = s2 + ";" + result
                End If

            Next
        Next

        ' STEP 2: PARSING KUMPULAN NILAI REF
        '    dan buat string pencarian untuk ref txtField
        arStringRef = Nothing

        arStringRef = result.Split(";")
        Dim ln As Integer = arStringRef.Length - 1
        For j = 0 To ln
            ' Index 0 overwrites the gathered string, since the split array already holds the
            ' values. With no values at all, the single empty element becomes "field Like '%%' ".
            If j > 0 Then
                If arStringRef(j) <> "" Then
                    result = result + " OR " + txtField + " Like '%" + arStringRef(j).Replace("'", "''") + "%' "
                End If
            Else
                result = txtField + " Like '%" + arStringRef(0).Replace("'", "''") + "%' "
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' Uses the same gathering as RefParserLike; criteriaPlus is appended after each clause,
    ''' with no parentheses.
    ''' </summary>
    Public Shared Function RefParserLikeItem(ByVal txtField As String, ByVal txtSearchRef As System.Windows.Forms.TextBox, Optional ByVal criteriaPlus As String = "") As String
        ' With the values a and b and a criteriaPlus of " AND x = 1", the result reads "f Like
        ' '%b%' AND x = 1 OR f Like '%a%' AND x = 1". This groups per value only because AND binds
        ' tighter than OR.
        Dim arStringRef() As String

        Dim i, j As Integer
        Dim result As String = ""

        Dim plus_criteria As String = ""

        ' STEP 1: KUMPULKAN NILAI
        Dim s1 As String
        For i = 0 To txtSearchRef.Lines.Length - 1
            s1 = txtSearchRef.Lines(i)

            arStringRef = Nothing
            arStringRef = s1.Split(";")
            For j = 0 To arStringRef.Length - 1
                Dim s2 As String
                s2 = Trim(arStringRef(j))

                If s2 <> "" Then
                    result = s2 + ";" + result
                End If

            Next
        Next

        ' STEP 2: PARSING KUMPULAN NILAI REF
        '    dan buat string pencarian untuk ref txtField
        arStringRef = Nothing

        arStringRef = result.Split(";")
        Dim ln As Integer = arStringRef.Length - 1
        For j = 0 To ln
            If j > 0 Then
                If arStringRef(j) <> "" Then
                    result = result + " OR " + txtField + " Like '%" + arStringRef(j).Replace("'", "''") + "%' " + criteriaPlus
                End If
            Else
                result = txtField + " Like '%" + arStringRef(0).Replace("'", "''") + "%' " + criteriaPlus
            End If
        Next

        Return result
    End Function

    Public Shared Function IsNol(ByVal value As Decimal, ByVal value_if_nol As Decimal) As Decimal
        ' Only strictly positive values pass through: zero and negatives both give value_if_nol,
        ' so IsNol(-3, 1) returns 1.
        If value > 0 Then Return value Else Return value_if_nol
    End Function

    Public Shared Function IsDbNull(ByVal value As Object, ByVal value_if_null As Object) As Object
        ' Nothing and DBNull.Value both map to value_if_null; any other value, an empty string or
        ' 0 included, is returned as it is.
        If Not (value) Is Nothing Then
            If value Is DBNull.Value Then
                Return value_if_null
            Else
                Return value
            End If
        Else
            Return value_if_null
        End If
    End Function

    ''' <summary>
    ''' The sign becomes a "Negatif" prefix. The value is rounded to 2 decimals, with halves going
    ''' to even. The whole part and the fraction digits are spelled separately, and a fraction with
    ''' a leading zero gets "nol" first: 12.05 gives "dua belas koma nol lima", while 12.5 gives
    ''' "dua belas koma lima".
    ''' </summary>
    Public Shared Function Terbilang(ByVal x As Double) As String
        Dim arStr(2) As String

        If x = 0 Then
            Return "nol"
        Else
            Dim bil, dec, fstr As String
            Dim neg As String = ""

            'tentukan apakah x negatif?
            If x < 0 Then
                x = -1 * x
                neg = "Negatif "
            Else
                neg = ""
            End If

            x = Math.Round(x, 2) ' bulatkan 2 desimal
            ' CStr uses the current culture, so splitting on '.' finds the fraction only where
            ' that culture's decimal separator is '.', as in the culture SetLocalization sets.
            fstr = CStr(x) ' buat string dr x

            arStr = fstr.Split(".") ' pisahkan desimal, bulat pada element ke-1
            bil = arStr(0)

            If arStr.Length > 1 Then
                dec = arStr(1)
                Return neg + " " + If(CLng(bil) = 0, " nol", Num2Word(CLng(bil))) + " koma " + _
                            If(dec.StartsWith("0"), " nol", "") + Num2Word(CLng(dec))
            Else
                Return neg + " " + If(CLng(bil) = 0, " nol", Num2Word(CLng(bil)))
            End If

        End If
    End Function

    ''' <summary>
    ''' Recursive. Numbers from 0 to 11 come from the table, and 12 to 19 add "belas". Each larger
    ''' range spells its leading part, adds the scale word, then spells the remainder, with
    ''' "seratus" and "seribu" covering 100–199 and 1000–1999. For 2345: " dua ribu" + " tiga ratus"
    ''' + " empat puluh" + " lima". x must be at least 0; 0 gives " ", and 10^12 or more gives "".
    ''' </summary>
    Public Shared Function Num2Word(ByVal x As Long) As String
        Dim arSatuan(), temp As String

        arSatuan = New String() {"", "satu", "dua", "tiga", "empat", "lima", _
                                "enam", "tujuh", "delapan", "sembilan", "sepuluh", "sebelas"}
        temp = ""

        If x < 12 Then
            temp = " " + arSatuan(x)
        ElseIf x < 20 Then
            temp = Num2Word(x - 10).ToString + " belas"
        ElseIf x < 100 Then
            temp = Num2Word(Math.Floor(x / 10)) + " puluh" + Num2Word(x Mod 10)
        ElseIf x < 200 Then
            temp = " seratus" + Num2Word(x - 100)
        ElseIf x < 1000 Then
            temp = Num2Word(Math.Floor(x / 100)) + " ratus" + Num2Word(x Mod 100)
        ElseIf x < 2000 Then
            temp = " seribu" + Num2Word(x - 1000)
        ElseIf x < 1000000 Then
            temp = Num2Word(Math.Floor(x / 1000)) + " ribu" + Num2Word(x Mod 1000)
        ElseIf x < 1000000000 Then
            temp = Num2Word(Math.Floor(x / 1000000)) + " juta" + Num2Word(x Mod 1000000)
        ElseIf x < 1000000000000 Then
            temp = Num2Word(Math.Floor(x / 1000000000)) + " milyard" + Num2Word(x Mod 1000000000)
        End If

        Return temp
    End Function

    ''' <summary>
    ''' Each value becomes an exact match, so lines "A;B" give "code = 'B'  OR code = 'A' ", and an
    ''' empty TextBox gives "code = '' ".
    ''' </summary>
    Public Shared Function RefParser(ByVal txtField As String, ByVal txtSearchRef As System.Windows.Forms.TextBox) As String
        Dim arStringRef() As String

        Dim i, j As Integer
        Dim result As String = ""

        Dim plus_criteria As String = ""

        ' STEP 1: KUMPULKAN NILAI
        Dim s1 As String
        For i = 0 To txtSearchRef.Lines.Length - 1
            s1 = txtSearchRef.Lines(i)

            arStringRef = Nothing
            arStringRef = s1.Split(";")
            For j = 0 To arStringRef.Length - 1
                Dim s2 As String
                s2 = Trim(arStringRef(j))

                If s2 <> "" Then
                    result = s2 + ";" + result
                End If

            Next
        Next

        ' STEP 2: PARSING KUMPULAN NILAI REF
        '    dan buat string pencarian untuk ref txtField
        arStringRef = Nothing

        arStringRef = result.Split(";")
        Dim ln As Integer = arStringRef.Length - 1
        For j = 0 To ln
            If j > 0 Then
                If arStringRef(j) <> "" Then
                    result = result + " OR " + txtField + " = '" + arStringRef(j).Replace("'", "''") + "' "
                End If
            Else
                result = txtField + " = '" + arStringRef(0).Replace("'", "''") + "' "
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' criteriaPlus goes inside the parentheses of each value's clause: A and B with " AND x = 1"
    ''' give "(f = 'B'  AND x = 1) OR (f = 'A'  AND x = 1)".
    ''' </summary>
    Public Shared Function RefParserItem(ByVal txtField As String, ByVal txtSearchRef As System.Windows.Forms.TextBox, Optional ByVal criteriaPlus As String = "") As String
        Dim arStringRef() As String

        Dim i, j As Integer
        Dim result As String = ""

        Dim plus_criteria As String = ""

        ' STEP 1: KUMPULKAN NILAI
        Dim s1 As String
        For i = 0 To txtSearchRef.Lines.Length - 1
            s1 = txtSearchRef.Lines(i)

            arStringRef = Nothing
            arStringRef = s1.Split(";")
            For j = 0 To arStringRef.Length - 1
                Dim s2 As String
                s2 = Trim(arStringRef(j))

                If s2 <> "" Then
                    result = s2 + ";" + result
                End If

            Next
        Next

        ' STEP 2: PARSING KUMPULAN NILAI REF
        '    dan buat string pencarian untuk ref txtField
        arStringRef = Nothing

        arStringRef = result.Split(";")
        Dim ln As Integer = arStringRef.Length - 1
        For j = 0 To ln
            If j > 0 Then
                If arStringRef(j) <> "" Then
                    result = result + " OR (" + txtField + " = '" + arStringRef(j).Replace("'", "''") + "' " + criteriaPlus + ")"
                End If
            Else
                result = "(" + txtField + " = '" + arStringRef(0).Replace("'", "''") + "' " + criteriaPlus + ")"
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' Returns colname from the first row whose colid equals id. Both no match and a DBNull value
    ''' give "", so callers cannot tell the two apart.
    ''' </summary>
    Public Shared Function GetDataFromDatatable(ByRef dt As DataTable, ByVal colid As String, ByVal colname As String, ByVal id As String) As String
        Dim dr As DataRow()

        dr = dt.Select(String.Format("{0}='{1}'", colid, Replace(id, "'", "''")))
        If dr.Length > 0 Then
            Return dr(0).Item(colname).ToString
        Else
            Return ""
        End If
    End Function

    Public Shared Function VersionParse(ByVal version As String) As Long
        Dim aversion(4) As String
        Dim x As Long
        aversion = version.Split(".")

        ' Five digits for each part after the first, so no part runs into the one above it.
        x = CLng(aversion(0)) * (1000000000000000) + CLng(aversion(1)) * 10000000000 + CLng(aversion(2)) * 100000 + If(aversion.Length > 3, CLng(aversion(3)), 0)

        Return x
    End Function

    ''' <summary>
    ''' Index 0 is an empty entry, so months 1 to 12 map directly to names; 0 gives "", and any
    ''' other number throws IndexOutOfRangeException.
    ''' </summary>
    Public Shared Function month2bulan(ByVal month As Integer) As String
        Dim arStr() As String
        Dim bulan As String = ""

        arStr = New String() {"", "Januari", "Februari", "Maret", "April", "Mei", _
                        "Juni", "Juli", "Agustus", "September", "Oktober", "November", "Desember"}

        bulan = arStr(month)

        Return bulan
    End Function

    ''' <summary>
    ''' Measures the byte length of the table's XML, not its memory use. WriteXml refuses an unnamed
    ''' table, so the table is named first, and that new name stays on the caller's table.
    ''' </summary>
    Public Shared Function GetDataTableSize(ByVal dt As DataTable) As Long
        Dim stream As MemoryStream = New MemoryStream()
        Dim buffer(100) As Byte

        dt.TableName = "DataTable"
        dt.WriteXml(stream)

        Return stream.Length
    End Function

    ''' <summary>
    ''' Shows one message box per column in collection order, with the header text and width in the
    ''' body and the DataPropertyName in the caption; Cancel stops the walk.
    ''' </summary>
    Public Shared Function ViewDgvColumnSize(ByVal dgv As DataGridView) As Boolean
        Dim cw As Integer
        Dim dataprop As String
        Dim hdr_text As String

        Dim i As Integer = 0
        Dim res As DialogResult

        For i = 0 To dgv.Columns.Count - 1
            cw = dgv.Columns(i).Width
            dataprop = dgv.Columns(i).DataPropertyName
            hdr_text = dgv.Columns(i).HeaderText

            res = MessageBox.Show(hdr_text + vbCrLf + "width: " + CStr(cw), "ColumnSize " + dataprop, MessageBoxButtons.OKCancel, _
                            MessageBoxIcon.Information)

            If res = Windows.Forms.DialogResult.Cancel Then Exit For
        Next

    End Function

    ''' <summary>
    ''' Pieces are not trimmed, and an empty piece still adds a clause: "A|B" on kode gives "kode=
    ''' 'A'  or kode= 'B'", and "A|" also adds kode= ''.
    ''' </summary>
    Public Shared Function CreateRowFilter(ByVal fieldname As String, ByVal values As String) As String
        Dim arStr() As String
        Dim result As String = ""
        Dim result2, tmp As String
        Dim i As Integer

        arStr = values.Split("|")
        result2 = ""

        For i = 0 To arStr.Length - 1
            tmp = arStr(i).Replace("'", "''")
            If result2 <> "" Then
                result2 = result2 + " or " + fieldname + "= '" + tmp + "' "
            Else
                result2 = fieldname + "= '" + tmp + "' "
            End If
        Next

        result = Trim(result2)

        Return result

    End Function

    ''' <summary>
    ''' Copies the values of source into the row at rowIndex of table's list (its default view, as the
    ''' bound list shows it, also when sorted), column by column for the columns both hold (a list row
    ''' refreshed from its saved record), and accepts them.
    ''' </summary>
    Public Shared Function UpdateDataRow(ByVal table As DataTable, ByVal rowIndex As Integer, ByVal source As DataRow) As Boolean
        ' With a sort or filter, the view index differs from the index in table.Rows, and an index
        ' outside the view throws. Table columns that source lacks keep their current values.
        Dim target As DataRow = table.DefaultView(rowIndex).Row
        For Each column As DataColumn In source.Table.Columns
            If table.Columns.Contains(column.ColumnName) Then target(column.ColumnName) = source(column)
        Next
        ' Marks the row Unchanged with these values as its originals, so a later
        ' DataAdapter.Update does not send it.
        target.AcceptChanges()
        Return True
    End Function

    ''' <summary>
    ''' Writes table to filename as CSV: a header line of the column names, then one line per row;
    ''' a value holding a comma, a quote or a line break is quoted, with its quotes doubled.
    ''' </summary>
    Public Shared Function ConvertToCsv(ByVal table As DataTable, ByVal filename As String) As Boolean
        ' Convert.ToString turns DBNull into "" and formats dates and numbers with the current
        ' culture, so the CSV text depends on the thread culture.
        Dim quote = Function(value As Object) As String
                        Dim text As String = Convert.ToString(value)
                        If text.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then text = """" & text.Replace("""", """""") & """"
                        Return text
                    End Function
        ' Passing False overwrites any existing file, and the Using block closes the file even
        ' when a write throws.
        Using writer As New StreamWriter(filename, False)
            writer.WriteLine(String.Join(",", From c As DataColumn In table.Columns Select quote(c.ColumnName)))
            For Each row As DataRow In table.Rows
                writer.WriteLine(String.Join(",", From v In row.ItemArray Select quote(v)))
            Next
        End Using
        Return True
    End Function

End Class
