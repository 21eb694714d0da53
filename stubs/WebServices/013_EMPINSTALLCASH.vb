' Stand-in server side of part 013_EMPINSTALLCASH (uiEmpInstallment, cash variant): payments
' (transaction_cashinstallment / _cashinstallmentdetil) of the unpaid lines of an employee loan
' (transaction_installment / _installmentdetil).
Imports System.Web.Services
Imports Npgsql

Partial Public Class ws
    ''' <summary>The rows of sql with @a = a, as table name of a new DataSet.</summary>
    Private Shared Function CashRows(ByVal sql As String, ByVal name As String, ByVal a As String) As DataSet
        Dim dataset As New DataSet
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand(sql, connection)
            command.Parameters.AddWithValue("@a", If(a, ""))
            Using adapter As New NpgsqlDataAdapter(command)
                adapter.Fill(dataset, name)
            End Using
        End Using
        Return dataset
    End Function

    <WebMethod()>
    Public Function uiMstcashInstallment_OpenRowHeader(ByRef dataset As DataSet, ByVal payment_id As String, ByVal username As String, ByVal usernameweb As String, ByVal user_password As String) As Boolean
        dataset = CashRows("SELECT * FROM empcashinstallment_SelectWS WHERE payment_id = @a", "tbl_Cashinstallment_Temp", payment_id)
        Return True
    End Function

    <WebMethod()>
    Public Function uiMstcashinstallment_OpenRowDetil(ByRef dataset As DataSet, ByVal payment_id As String) As Boolean
        dataset = CashRows("SELECT payment_id::varchar AS payment_id, payment_installmentline, loan_date, loan_amount, loan_paid " & _
                           "FROM transaction_cashinstallmentdetil WHERE payment_id::text = @a ORDER BY payment_installmentline", "tbl_Cashinstallmentdetil", payment_id)
        Return True
    End Function

    ''' <summary>The loan's unpaid lines, as the lines of a new payment.</summary>
    <WebMethod()>
    Public Function uiMstinstallment_cashnew(ByRef dataset As DataSet, ByVal payment_id As String, ByVal transaction_installmentid As String) As Boolean
        dataset = CashRows("SELECT NULL::varchar AS payment_id, transaction_installmentline AS payment_installmentline, loan_date, loan_amount, loan_paid, " & _
                           "transaction_installmentid::varchar AS transaction_installmentid, transaction_installmentline " & _
                           "FROM transaction_installmentdetil WHERE transaction_installmentid::text = @a AND NOT loan_paid ORDER BY transaction_installmentline", _
                           "tbl_Cashinstallmentdetil", transaction_installmentid)
        Return True
    End Function

    ''' <summary>
    ''' Saves the payment ("tbl_Cashinstallment_Temp") and its lines ("tbl_Cashinstallmentdetil_Temp"):
    ''' added lines belong to the payment and mark their loan lines paid. Returns the saved header.
    ''' </summary>
    <WebMethod()>
    Public Function uiMstcashinstallment_Save(ByRef objdst As DataSet, ByVal payment_id As String, ByVal username As String) As Boolean
        Dim result As New DataSet
        Dim header As DataTable = objdst.Tables("tbl_Cashinstallment_Temp")
        Dim installment As String = Nothing
        If header IsNot Nothing Then
            For Each row As DataRow In header.Rows
                If row.RowState = DataRowState.Added Then row("transaction_installmentcreateby") = username
                If row.RowState = DataRowState.Modified Then row("transaction_installmentmodifyby") = username
            Next
            Dim saved As DataTable = SaveTable(header, "transaction_cashinstallment", "payment_id")
            result.Tables.Add(saved)
            If saved.Rows.Count > 0 Then payment_id = CStr(saved.Rows(0)("payment_id")) : installment = CStr(saved.Rows(0)("transaction_installmentid"))
        End If
        Dim lines As DataTable = objdst.Tables("tbl_Cashinstallmentdetil_Temp")
        If lines IsNot Nothing Then
            Using connection As NpgsqlConnection = Connect()
                For Each row As DataRow In lines.Rows
                    If row.RowState <> DataRowState.Added Then Continue For
                    row("payment_id") = payment_id
                    row("loan_paid") = True
                    Using command As New NpgsqlCommand("UPDATE transaction_installmentdetil SET loan_paid = true WHERE transaction_installmentline = @line AND transaction_installmentid = " & _
                                                       "(SELECT transaction_installmentid FROM transaction_cashinstallment WHERE payment_id = @payment)", connection)
                        command.Parameters.AddWithValue("@line", CLng(row("payment_installmentline")))
                        command.Parameters.AddWithValue("@payment", CLng(payment_id))
                        command.ExecuteNonQuery()
                    End Using
                Next
            End Using
            SaveTable(lines, "transaction_cashinstallmentdetil", "payment_id", "payment_installmentline")
        End If
        If result.Tables.Count = 0 Then result = CashRows("SELECT * FROM empcashinstallment_SelectWS WHERE payment_id = @a", "tbl_Cashinstallment_Temp", payment_id)
        objdst = result
        Return True
    End Function

    ''' <summary>Deletes the payment; its lines become unpaid again.</summary>
    <WebMethod()>
    Public Function uiMstEmployeecashinstallment_DeleteRow(ByVal payment_id As String) As Boolean
        Using connection As NpgsqlConnection = Connect(), command As New NpgsqlCommand( _
            "UPDATE transaction_installmentdetil d SET loan_paid = false FROM transaction_cashinstallmentdetil p JOIN transaction_cashinstallment c ON c.payment_id = p.payment_id " & _
            "WHERE p.payment_id = @a AND d.transaction_installmentid = c.transaction_installmentid AND d.transaction_installmentline = p.payment_installmentline; " & _
            "DELETE FROM transaction_cashinstallmentdetil WHERE payment_id = @a; DELETE FROM transaction_cashinstallment WHERE payment_id = @a", connection)
            command.Parameters.AddWithValue("@a", CLng(payment_id))
            Return command.ExecuteNonQuery() > 0
        End Using
    End Function
End Class
