' Builds empty in-memory DataTables with a fixed schema. CreateTblMstAsuransi returns fourteen
' columns: four string keys, six Decimal amounts, and creator and modifier fields with their
' timestamps. Every column gets a default, so a new row never starts with DBNull.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.net.NetworkCredential


Public Class clsDataset

    Public Shared Function CreateTblMstAsuransi() As DataTable
        Dim dt As New DataTable()
        dt.Columns.Clear()
        dt.Columns.Add(New DataColumn("asuransi_id", GetType(String)))
        dt.Columns.Add(New DataColumn("grade_id", GetType(String)))
        dt.Columns.Add(New DataColumn("employee_gender", GetType(String)))
        dt.Columns.Add(New DataColumn("ptkp_id", GetType(String)))
        dt.Columns.Add(New DataColumn("asuransi_pokok", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("asuransi_bln", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("pa_pokok", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("pa_bln", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("tl_pokok", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("tl_bln", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("asuransi_createby", GetType(String)))
        dt.Columns.Add(New DataColumn("asuransi_createdate", GetType(DateTime)))
        dt.Columns.Add(New DataColumn("asuransi_modifyby", GetType(String)))
        dt.Columns.Add(New DataColumn("asuransi_modifydate", GetType(DateTime)))

        ' With these defaults, NewRow gives "" for the string columns and 0 for the Decimal ones.
        ' Callers can therefore read any field without a DBNull check.
        dt.Columns("asuransi_id").DefaultValue = ""
        dt.Columns("grade_id").DefaultValue = ""
        dt.Columns("employee_gender").DefaultValue = ""
        dt.Columns("ptkp_id").DefaultValue = ""
        dt.Columns("asuransi_pokok").DefaultValue = 0
        dt.Columns("asuransi_bln").DefaultValue = 0
        dt.Columns("pa_pokok").DefaultValue = 0
        dt.Columns("pa_bln").DefaultValue = 0
        dt.Columns("tl_pokok").DefaultValue = 0
        dt.Columns("tl_bln").DefaultValue = 0
        dt.Columns("asuransi_createby").DefaultValue = ""
        ' Now is read once, when the table is built. Every row added later gets that build time as
        ' its default, not the time the row itself was added.
        dt.Columns("asuransi_createdate").DefaultValue = Now
        dt.Columns("asuransi_modifyby").DefaultValue = ""
        dt.Columns("asuransi_modifydate").DefaultValue = Now

        Return dt
    End Function


End Class
