''' <summary>
''' Table factories of the medical masters: each call builds a new, empty table with the columns
''' that the screens' grids and bindings use, named (a table sent to the service needs a name).
''' </summary>
Public Class clsDataset

    Public Shared Function CreateTblMstMedicaltype() As DataTable
        Dim tbl As New DataTable("tbl_MstMedicaltype")
        tbl.Columns.Add(New DataColumn("medicaltype_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("medicaltype_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("medicaltype_description", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("medicaltype_type", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("medicaltype_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("medicaltype_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("medicaltype_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("medicaltype_modifydate", GetType(System.DateTime)))
        Return tbl
    End Function

    Public Shared Function CreateTblMstMedicalplafon() As DataTable
        Dim tbl As New DataTable("tbl_MstMedicalplafon")
        tbl.Columns.Add(New DataColumn("medicalplafon_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("medicaltype_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("medicalplafon_year", GetType(System.Int32)))
        tbl.Columns.Add(New DataColumn("medicalplafon_amount", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("medicalplafon_description", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("grade_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("position_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetype_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("medicalplafon_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("medicalplafon_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("medicalplafon_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("medicalplafon_modifydate", GetType(System.DateTime)))
        ' The id box is disabled: a new ceiling goes to the service with an empty id, which it generates.
        tbl.Columns("medicalplafon_id").DefaultValue = ""
        Return tbl
    End Function

End Class
