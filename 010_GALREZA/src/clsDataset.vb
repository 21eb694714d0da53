' Builds empty DataTables that hold the schema and default values for a material request header,
' its detail lines, and the lines of a response. Each shared method makes a new table, adds typed
' columns and then sets a default for every column, so a row from NewRow is fully filled before
' the caller sets anything. The tables share column names such as materialrequest_id,
' branch_id_source and region_id, but no keys or relations between them are set up here.
Option Explicit On

Public Class clsDataset
    ''' <summary>
    ''' Each call returns a fresh header table, so callers never share rows or schema changes.
    ''' </summary>
    Public Shared Function CreateTblTrnMaterialrequest() As DataTable
        Dim dtable As New DataTable
        dtable.Columns.Clear()

        dtable.Columns.Add(New DataColumn("materialrequest_id", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("materialrequest_date", GetType(System.DateTime)))
        dtable.Columns.Add(New DataColumn("Materialrequest_Deliveddate", GetType(System.DateTime)))
        dtable.Columns.Add(New DataColumn("materialrequest_printstatus", GetType(System.Boolean)))
        dtable.Columns.Add(New DataColumn("materialrequest_isclosed", GetType(System.Boolean)))
        dtable.Columns.Add(New DataColumn("materialrequest_isposted", GetType(System.Boolean)))
        dtable.Columns.Add(New DataColumn("materialrequest_createdate", GetType(System.DateTime)))
        dtable.Columns.Add(New DataColumn("materialrequest_createby", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("materialrequest_modifydate", GetType(System.DateTime)))
        dtable.Columns.Add(New DataColumn("materialrequest_modifyby", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("materialrequest_note", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("materialrequest_descr", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("materialrequest_type", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("iteminventorytype_id", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("branch_id_source", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("branch_id_target", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("strukturunit_id_source", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("strukturunit_id_target", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("channel_id", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("region_id", GetType(System.String)))

        dtable.Columns("materialrequest_id").DefaultValue = ""
        ' Now is read once, when the table is built, so every row made later from this table gets
        ' that same timestamp rather than the time the row was created.
        dtable.Columns("materialrequest_date").DefaultValue = Now
        dtable.Columns("Materialrequest_Deliveddate").DefaultValue = Now
        ' The boolean columns take 0 as their default, which the column stores as False.
        dtable.Columns("materialrequest_printstatus").DefaultValue = 0
        dtable.Columns("materialrequest_isclosed").DefaultValue = 0
        dtable.Columns("materialrequest_isposted").DefaultValue = 0
        dtable.Columns("materialrequest_createdate").DefaultValue = Now
        dtable.Columns("materialrequest_createby").DefaultValue = ""
        dtable.Columns("materialrequest_modifydate").DefaultValue = Now
        dtable.Columns("materialrequest_modifyby").DefaultValue = ""
        dtable.Columns("materialrequest_note").DefaultValue = ""
        dtable.Columns("materialrequest_descr").DefaultValue = ""
        ' A new header has the type "MR" unless the caller sets another value.
        dtable.Columns("materialrequest_type").DefaultValue = "MR"
        ' Lookup ids default to the string "0", while materialrequest_id, the create and modify
        ' user columns and channel_id default to an empty string.
        dtable.Columns("iteminventorytype_id").DefaultValue = "0"
        dtable.Columns("iteminventorysubtype_id").DefaultValue = "0"
        dtable.Columns("branch_id_source").DefaultValue = "0"
        dtable.Columns("branch_id_target").DefaultValue = "0"
        dtable.Columns("strukturunit_id_source").DefaultValue = "0"
        dtable.Columns("strukturunit_id_target").DefaultValue = "0"
        dtable.Columns("channel_id").DefaultValue = ""
        dtable.Columns("region_id").DefaultValue = "0"

        Return dtable
    End Function

    ''' <summary>
    ''' Each response line carries an inventory moving id, a line number, a description, the item
    ''' name, two quantities and two unit ids.
    ''' </summary>
    Public Shared Function CreateTblTrnMaterialRequestResponse() As DataTable
        Dim dtable As New DataTable
        dtable.Columns.Clear()

        dtable.Columns.Add(New DataColumn("inventorymoving_id", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("inventorymovingdetil_line", GetType(System.Int64)))
        dtable.Columns.Add(New DataColumn("inventorymovingdetil_descr", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("iteminventory_name", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("inventorymovingdetil_qty", GetType(System.Decimal)))
        dtable.Columns.Add(New DataColumn("inventorymovingdetil_qtyuser", GetType(System.Decimal)))
        dtable.Columns.Add(New DataColumn("iteminventoryunit_id", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("inventorymovingdetil_unitiduser", GetType(System.String)))


        dtable.Columns("inventorymoving_id").DefaultValue = ""
        ' The Integer 0 defaults are stored in the column types: Int64 for the line number and
        ' Decimal for the quantities.
        dtable.Columns("inventorymovingdetil_line").DefaultValue = 0
        dtable.Columns("inventorymovingdetil_descr").DefaultValue = ""
        dtable.Columns("iteminventory_name").DefaultValue = ""
        dtable.Columns("inventorymovingdetil_qty").DefaultValue = 0
        dtable.Columns("inventorymovingdetil_qtyuser").DefaultValue = 0
        dtable.Columns("iteminventoryunit_id").DefaultValue = "0"
        dtable.Columns("inventorymovingdetil_unitiduser").DefaultValue = "0"

        Return dtable
    End Function

    ''' <summary>
    ''' Each detail row repeats the branch, region and channel columns of the header alongside the
    ''' item, unit and quantity of one line.
    ''' </summary>
    Public Shared Function CreateTblTrnMaterialrequestdetil() As DataTable
        Dim dtable As New DataTable
        dtable.Columns.Clear()

        dtable.Columns.Add(New DataColumn("materialrequest_id", GetType(System.String)))
        ' Line numbers default to 0, and no constraint here keeps them distinct when several lines
        ' are added.
        dtable.Columns.Add(New DataColumn("materialrequestdetil_line", GetType(System.Int64)))
        dtable.Columns.Add(New DataColumn("materialrequestdetil_qty", GetType(System.Decimal)))
        dtable.Columns.Add(New DataColumn("materialrequestdetil_qtyuser", GetType(System.Decimal)))
        dtable.Columns.Add(New DataColumn("materialrequestdetil_unitiduser", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("materialrequestdetil_note", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("branch_id_source", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("branch_id_target", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("iteminventory_id", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("iteminventoryunit_id", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("region_id", GetType(System.String)))
        dtable.Columns.Add(New DataColumn("channel_id", GetType(System.String)))

        dtable.Columns("materialrequest_id").DefaultValue = ""
        dtable.Columns("materialrequestdetil_line").DefaultValue = 0
        dtable.Columns("materialrequestdetil_qty").DefaultValue = 0
        dtable.Columns("materialrequestdetil_qtyuser").DefaultValue = 0
        ' This unit id defaults to an empty string, unlike iteminventoryunit_id, which defaults to
        ' "0".
        dtable.Columns("materialrequestdetil_unitiduser").DefaultValue = ""
        dtable.Columns("materialrequestdetil_note").DefaultValue = ""
        dtable.Columns("branch_id_source").DefaultValue = "0"
        dtable.Columns("branch_id_target").DefaultValue = "0"
        dtable.Columns("iteminventory_id").DefaultValue = "0"
        dtable.Columns("iteminventoryunit_id").DefaultValue = "0"
        dtable.Columns("region_id").DefaultValue = "0"
        dtable.Columns("channel_id").DefaultValue = ""

        Return dtable
    End Function

End Class
