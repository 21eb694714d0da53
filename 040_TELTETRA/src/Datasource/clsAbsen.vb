Namespace Datasource
    ''' <summary>
    ''' One month's attendance recap row of an employee for rptdalvorio.rdlc (data source
    ''' TELTETRA_Datasource_clsAbsen), as uiRptAbsen.RetrieveReport fills it: no is the row number,
    ''' the figures are Decimal, the rest text.
    ''' </summary>
    Public Class clsAbsen
        ''' <summary>
        ''' An object data source binds report fields by property name, so renaming a property here
        ''' breaks the rptdalvorio.rdlc field that reads it.
        ''' </summary>
        Public Property no As Integer
        ''' <summary>
        ''' employee_personalid and nik are separate String properties, each filled on its own.
        ''' </summary>
        Public Property employee_personalid As String
        Public Property nik As String
        Public Property employee_name As String
        Public Property position_name As String
        Public Property department_name As String
        Public Property unit_name As String
        ''' <summary>
        ''' The figures from dinas through jamuml are Decimal auto-properties, so any one left unset
        ''' reads 0 in the report rather than blank.
        ''' </summary>
        Public Property dinas As Decimal
        Public Property q As Decimal
        Public Property menit As Decimal
        Public Property sakit As Decimal
        Public Property izin As Decimal
        Public Property tk As Decimal
        Public Property hdr As Decimal
        Public Property hakcuti As Decimal
        Public Property dipakai As Decimal
        Public Property sisacuti As Decimal
        Public Property cuti_tahunan As Decimal
        Public Property cuti_bersama As Decimal
        Public Property cuti_extra As Decimal
        Public Property shift As Decimal
        Public Property uangshift As Decimal
        Public Property jmljamlembur As Decimal
        Public Property uangmknlembur As Decimal
        Public Property hkx1 As Decimal
        Public Property hkx2 As Decimal
        Public Property hlx2 As Decimal
        Public Property hlx3 As Decimal
        Public Property hlx4 As Decimal
        Public Property jamuml As Decimal
        ''' <summary>
        ''' The audit fields are String, not Date, so the report receives them as whatever text was
        ''' assigned, and an unset one is Nothing.
        ''' </summary>
        Public Property absen_createby As String
        Public Property absen_createdate As String
        Public Property absen_modifyby As String
        Public Property absen_modifydate As String
    End Class
End Namespace
