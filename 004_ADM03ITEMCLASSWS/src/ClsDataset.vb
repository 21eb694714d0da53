''' <summary>
''' Builds empty in-memory DataTable schemas for master records: accounts, branches, regions, the
''' inventory item hierarchy, units, price and discount rules, organisational units and
''' transactions. Callers get a table with fixed column names and types before filling it. Every
''' member is a Shared factory that creates a fresh table on each call, so calls and tables share no
''' state. Most factories add all columns first and then set DefaultValue by looking each column up
''' by name, so a column must be added before its default is set; rows made with NewRow then start
''' from those defaults. No table gets a primary key, constraint, relation or TableName.
''' </summary>
Public Class clsDataset

#Region "ACCOUNT"

    ''' <summary>
    ''' Returns a new account table of fifteen columns: text ids and names, three Boolean flags,
    ''' parent and path text, audit user and date pairs, a subgroup id and a rowid. Every column
    ''' gets a default, so a row from NewRow has no DBNull anywhere: strings start empty, flags
    ''' start False, and dates hold the moment the table was built. acc_parent and acc_path are
    ''' plain text, and this method neither links parent rows nor checks that a path matches its
    ''' parent.
    ''' </summary>
    Public Shared Function CreateTblMstAcc() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        ' The order of these Add calls sets each column's ordinal, so code that reads by index, or
        ' a grid that generates its columns from the table, sees them in this order; inserting a
        ' column shifts every later ordinal. Adding a second column with the same name throws a
        ' DuplicateNameException.
        tbl.Columns.Add(New DataColumn("acc_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_nameshort", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_isgroup", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("acc_parent", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_path", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("acc_ismonetary", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("acc_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_createdate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("acc_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_modifydate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("accsubgroup_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        ' Defaults are set by name only after every Add call has run. The name lookup ignores
        ' case, and a name that matches no added column returns Nothing, so renaming a column
        ' above without renaming it here throws a NullReferenceException when the table is built.
        tbl.Columns("acc_id").DefaultValue = ""
        tbl.Columns("acc_name").DefaultValue = ""
        tbl.Columns("acc_nameshort").DefaultValue = ""
        tbl.Columns("acc_descr").DefaultValue = ""
        ' The Integer 0 is converted to the Boolean column type when it is assigned, so new rows
        ' read acc_isgroup as False. The same conversion turns each 0 default in this class into
        ' False, Int64 0 or Decimal 0, according to the column's type.
        tbl.Columns("acc_isgroup").DefaultValue = 0
        tbl.Columns("acc_parent").DefaultValue = ""
        tbl.Columns("acc_path").DefaultValue = ""
        tbl.Columns("acc_isdisabled").DefaultValue = 0
        tbl.Columns("acc_ismonetary").DefaultValue = 0
        tbl.Columns("acc_createby").DefaultValue = ""
        ' Now is read when this line runs, not when a row is added. A table built at 09:00 and
        ' given a row at 09:30 stamps that row 09:00. The second Now, on the modifydate line, is
        ' read a moment later, so the two dates can differ by a fraction of a second.
        tbl.Columns("acc_createdate").DefaultValue = Now
        tbl.Columns("acc_modifyby").DefaultValue = ""
        tbl.Columns("acc_modifydate").DefaultValue = Now
        tbl.Columns("accsubgroup_id").DefaultValue = ""
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

    Public Shared Function CreateTblMstAccprop() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("acc_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("accprop_line", GetType(Long)))
        tbl.Columns.Add(New DataColumn("accprop_number", GetType(Long)))
        tbl.Columns.Add(New DataColumn("accprop_name", GetType(String)))
        ' The value is stored as text whatever it represents, so code that reads a numeric or date
        ' property has to convert it itself.
        tbl.Columns.Add(New DataColumn("accprop_value", GetType(String)))
        tbl.Columns.Add(New DataColumn("accprop_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        tbl.Columns("acc_id").DefaultValue = ""
        tbl.Columns("accprop_line").DefaultValue = 0
        tbl.Columns("accprop_number").DefaultValue = 0
        tbl.Columns("accprop_name").DefaultValue = ""
        tbl.Columns("accprop_value").DefaultValue = ""
        tbl.Columns("accprop_descr").DefaultValue = ""
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function
#End Region

#Region "BRANCH"

    ''' <summary>
    ''' Returns the branch table: address, city and telephone text, a branch_type code, a group flag
    ''' with parent and path text, audit pairs, an external id and a rowid. As with accounts, every
    ''' column has a default, so NewRow yields a complete row with empty text, both flags False and
    ''' both dates set to the table's build time.
    ''' </summary>
    Public Shared Function CreateTblMstBranch() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("branch_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("branch_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("branch_address", GetType(String)))
        tbl.Columns.Add(New DataColumn("branch_city", GetType(String)))
        tbl.Columns.Add(New DataColumn("branch_telp", GetType(String)))
        tbl.Columns.Add(New DataColumn("branch_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("branch_type", GetType(String)))
        tbl.Columns.Add(New DataColumn("branch_isgroup", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("branch_parent", GetType(String)))
        tbl.Columns.Add(New DataColumn("branch_path", GetType(String)))
        tbl.Columns.Add(New DataColumn("branch_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("branch_createdate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("branch_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("branch_modifydate", GetType(Date)))
        ' branch_extid is plain text with an empty default; nothing here ties it to another table.
        tbl.Columns.Add(New DataColumn("branch_extid", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        tbl.Columns("branch_id").DefaultValue = ""
        tbl.Columns("branch_name").DefaultValue = ""
        tbl.Columns("branch_address").DefaultValue = ""
        tbl.Columns("branch_city").DefaultValue = ""
        tbl.Columns("branch_telp").DefaultValue = ""
        tbl.Columns("branch_isdisabled").DefaultValue = 0
        tbl.Columns("branch_type").DefaultValue = ""
        tbl.Columns("branch_isgroup").DefaultValue = 0
        tbl.Columns("branch_parent").DefaultValue = ""
        tbl.Columns("branch_path").DefaultValue = ""
        tbl.Columns("branch_createby").DefaultValue = ""
        tbl.Columns("branch_createdate").DefaultValue = Now
        tbl.Columns("branch_modifyby").DefaultValue = ""
        tbl.Columns("branch_modifydate").DefaultValue = Now
        tbl.Columns("branch_extid").DefaultValue = ""
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

    ''' <summary>
    ''' Returns the branch property table, laid out like the account property table but keyed by
    ''' branch_id. The Long line and number both start at 0, so any ordering or uniqueness of lines
    ''' per branch is up to the code that adds the rows.
    ''' </summary>
    Public Shared Function CreateTblMstBranchprop() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("branch_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("branchprop_line", GetType(Long)))
        tbl.Columns.Add(New DataColumn("branchprop_number", GetType(Long)))
        tbl.Columns.Add(New DataColumn("branchprop_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("branchprop_value", GetType(String)))
        tbl.Columns.Add(New DataColumn("branchprop_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        tbl.Columns("branch_id").DefaultValue = ""
        tbl.Columns("branchprop_line").DefaultValue = 0
        tbl.Columns("branchprop_number").DefaultValue = 0
        tbl.Columns("branchprop_name").DefaultValue = ""
        tbl.Columns("branchprop_value").DefaultValue = ""
        tbl.Columns("branchprop_descr").DefaultValue = ""
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

#End Region

#Region "BRANCH-REGION"

    ''' <summary>
    ''' Declared with no return type, so it returns Object. With Option Strict On a caller must
    ''' convert the result to DataTable, with CType or DirectCast, before it can reach Columns or
    ''' NewRow. It holds region and branch id pairs with a selected flag.
    ''' </summary>
    Public Shared Function CreateTblMstBranchRegion()
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("branch_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("selected", GetType(Boolean)))

        ' New rows here carry region_id as the text "0" and an empty branch_id, the reverse of the
        ' defaults in CreateTblMstRegionBranch, although both tables have the same three columns.
        tbl.Columns("region_id").DefaultValue = "0"
        tbl.Columns("branch_id").DefaultValue = ""
        tbl.Columns("selected").DefaultValue = 0

        Return tbl
    End Function

#End Region

#Region "ITEMINVENTORYGROUP"

    ''' <summary>
    ''' Returns the item inventory group table. Each group row repeats its region, type and subtype
    ''' ids beside its own id, so the hierarchy is held as copied id columns; no DataRelation links
    ''' it to the type or subtype tables.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorygroup() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorygroup_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorygroup_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorygroup_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventorygroup_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorygroup_createdate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("iteminventorygroup_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorygroup_modifydate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("budgetacc_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        ' region_id and budgetacc_id start as the text "0" while the type, subtype and group ids
        ' start empty. Code that tests for an unset id therefore has to check both forms.
        tbl.Columns("region_id").DefaultValue = "0"
        tbl.Columns("iteminventorytype_id").DefaultValue = ""
        tbl.Columns("iteminventorysubtype_id").DefaultValue = ""
        tbl.Columns("iteminventorygroup_id").DefaultValue = ""
        tbl.Columns("iteminventorygroup_name").DefaultValue = ""
        tbl.Columns("iteminventorygroup_descr").DefaultValue = ""
        tbl.Columns("iteminventorygroup_isdisabled").DefaultValue = 0
        tbl.Columns("iteminventorygroup_createby").DefaultValue = ""
        tbl.Columns("iteminventorygroup_createdate").DefaultValue = Now
        tbl.Columns("iteminventorygroup_modifyby").DefaultValue = ""
        tbl.Columns("iteminventorygroup_modifydate").DefaultValue = Now
        tbl.Columns("budgetacc_id").DefaultValue = "0"
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

#End Region

#Region "ITEMINVENTORYSUBGROUP"

    ''' <summary>
    ''' Returns the subgroup table, the deepest item level built here. Each row repeats the region,
    ''' type, subtype and group ids, adds its own id and a Long line, and carries a budget account
    ''' and three account ids.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorysubgroup() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_line", GetType(Long)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_nameshort", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_createdate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_modifydate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("budgetacc_id", GetType(String)))
        ' acc_id_buy, acc_id_sale and acc_id_saledisc are text, like acc_id in the account table,
        ' so values can be compared with account ids without conversion. All three start as "0".
        tbl.Columns.Add(New DataColumn("acc_id_buy", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_id_sale", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_id_saledisc", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        tbl.Columns("region_id").DefaultValue = "0"
        ' Unlike the group table, type and subtype ids default to "0" here, while the group and
        ' subgroup ids default to empty. A subgroup row built only from defaults therefore mixes
        ' both forms.
        tbl.Columns("iteminventorytype_id").DefaultValue = "0"
        tbl.Columns("iteminventorysubtype_id").DefaultValue = "0"
        tbl.Columns("iteminventorygroup_id").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_id").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_line").DefaultValue = 0
        tbl.Columns("iteminventorysubgroup_name").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_nameshort").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_descr").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_isdisabled").DefaultValue = 0
        tbl.Columns("iteminventorysubgroup_createby").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_createdate").DefaultValue = Now
        tbl.Columns("iteminventorysubgroup_modifyby").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_modifydate").DefaultValue = Now
        tbl.Columns("budgetacc_id").DefaultValue = "0"
        tbl.Columns("acc_id_buy").DefaultValue = "0"
        tbl.Columns("acc_id_sale").DefaultValue = "0"
        tbl.Columns("acc_id_saledisc").DefaultValue = "0"
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

#End Region

#Region "ITEMINVENTORYGROUP-REGION USER"

    ''' <summary>
    ''' Returns a region table widened with two selection flags and a username. No defaults are set,
    ''' so every column of a new row is DBNull until assigned, and reading either flag with CBool
    ''' before it is set throws an InvalidCastException. The region columns match CreateTblMstRegion
    ''' except that region_name is absent.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorygroupRegionUser() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        ' The two flags are added first, so they take ordinals 0 and 1, ahead of region_id.
        tbl.Columns.Add(New DataColumn("iteminventorygroupregion_selected", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventorygroupregion_default", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_nameshort", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("region_pic", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_isgroup", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("region_parent", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_path", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_createdate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("region_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_modifydate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_extid", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))
        tbl.Columns.Add(New DataColumn("username", GetType(String)))

        Return tbl

    End Function

#End Region

#Region "ITEMINVENTORYGROUP-TRANSAKSI"

    ''' <summary>
    ''' Declared with no return type, so it returns Object, and it sets no defaults, so new rows are
    ''' DBNull throughout, including the Boolean selected. It pairs a group id with a transaction's
    ''' id, name, type and disabled flag. CreateTblMstTransaksiItemInventoryGroup pairs the same two
    ''' ids with defaults set.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorygroupTransaksi()
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("selected", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("transaksi_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("transaksi_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("transaksitype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("transaksi_isdisabled", GetType(Boolean)))

        Return tbl

    End Function

#End Region

#Region "ITEMINVENTORYTYPE"

    ''' <summary>
    ''' Returns the top level of the item hierarchy: type id, name, description, disabled flag,
    ''' audit pairs, region id and budget account id. Unlike the subtype, group and subgroup tables,
    ''' it has no rowid column.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorytype() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorytype_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorytype_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorytype_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventorytype_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorytype_createdate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("iteminventorytype_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorytype_modifydate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("budgetacc_id", GetType(String)))

        ' region_id and budgetacc_id default to empty here, not to "0" as in the group and
        ' subgroup tables, so the same id starts in a different form depending on which level's
        ' table made the row.
        tbl.Columns("region_id").DefaultValue = ""
        tbl.Columns("iteminventorytype_id").DefaultValue = ""
        tbl.Columns("iteminventorytype_name").DefaultValue = ""
        tbl.Columns("iteminventorytype_descr").DefaultValue = ""
        tbl.Columns("iteminventorytype_isdisabled").DefaultValue = 0
        tbl.Columns("iteminventorytype_createby").DefaultValue = ""
        tbl.Columns("iteminventorytype_createdate").DefaultValue = Now
        tbl.Columns("iteminventorytype_modifyby").DefaultValue = ""
        tbl.Columns("iteminventorytype_modifydate").DefaultValue = Now
        tbl.Columns("budgetacc_id").DefaultValue = ""

        Return tbl
    End Function

#End Region

#Region "ITEMINVENTORYSUBTYPE"

    ''' <summary>
    ''' Returns the subtype table, keyed by type id and its own id, with an isregionlimited flag and
    ''' no region_id column. iteminventorysubtype_name is the only column left without a default, so
    ''' it stays DBNull in new rows until it is assigned.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorysubtype() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_isregionlimited", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_createdate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_modifydate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        tbl.Columns("iteminventorytype_id").DefaultValue = ""
        tbl.Columns("iteminventorysubtype_id").DefaultValue = ""
        tbl.Columns("iteminventorysubtype_descr").DefaultValue = ""
        tbl.Columns("iteminventorysubtype_isregionlimited").DefaultValue = 0
        tbl.Columns("iteminventorysubtype_isdisabled").DefaultValue = 0
        tbl.Columns("iteminventorysubtype_createby").DefaultValue = ""
        tbl.Columns("iteminventorysubtype_createdate").DefaultValue = Now
        tbl.Columns("iteminventorysubtype_modifyby").DefaultValue = ""
        tbl.Columns("iteminventorysubtype_modifydate").DefaultValue = Now
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

#End Region

#Region "ITEMINVENTORY"

    ''' <summary>
    ''' Returns the item table, the widest here at thirty-three columns. It holds descriptive text,
    ''' four Boolean flags, audit pairs, five Decimal price and stock fields, a display format, the
    ''' four hierarchy ids, unit type and unit ids, and region, season and channel ids. Every column
    ''' gets a default, so a new item row is complete before any field is set.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventory() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("iteminventory_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventory_line", GetType(Long)))
        tbl.Columns.Add(New DataColumn("iteminventory_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventory_factorycode", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventory_article", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventory_material", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventory_color", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventory_size", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventory_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventory_isassembly", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventory_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventory_isbufferenable", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventory_isdefaultcost", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventory_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventory_createdate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("iteminventory_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventory_modifydate", GetType(Date)))
        ' Prices, the discount and the stock limits are Decimal, so base-ten amounts such as 0.10
        ' are stored exactly. The Integer 0 defaults set further down are converted to Decimal 0.
        tbl.Columns.Add(New DataColumn("iteminventory_buypricedefault", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("iteminventory_sellpricedefault", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("iteminventory_discountdefault", GetType(Decimal)))
        ' minsupplies and maxsupplies both start at 0, and nothing in this table requires the
        ' minimum to stay at or below the maximum.
        tbl.Columns.Add(New DataColumn("iteminventory_minsupplies", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("iteminventory_maxsupplies", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("iteminventory_format", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubgroup_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryunittype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryunit_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("season_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("channel_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))


        tbl.Columns("iteminventory_id").DefaultValue = ""
        tbl.Columns("iteminventory_line").DefaultValue = 0
        tbl.Columns("iteminventory_name").DefaultValue = ""
        tbl.Columns("iteminventory_factorycode").DefaultValue = ""
        tbl.Columns("iteminventory_article").DefaultValue = ""
        tbl.Columns("iteminventory_material").DefaultValue = ""
        tbl.Columns("iteminventory_color").DefaultValue = ""
        tbl.Columns("iteminventory_size").DefaultValue = ""
        tbl.Columns("iteminventory_descr").DefaultValue = ""
        tbl.Columns("iteminventory_isassembly").DefaultValue = 0
        tbl.Columns("iteminventory_isdisabled").DefaultValue = 0
        tbl.Columns("iteminventory_isbufferenable").DefaultValue = 0
        tbl.Columns("iteminventory_isdefaultcost").DefaultValue = 0
        tbl.Columns("iteminventory_createby").DefaultValue = ""
        ' Both audit dates take the table's build time. A table kept open and reused for later
        ' items gives those items the same create and modify stamps unless they are overwritten.
        tbl.Columns("iteminventory_createdate").DefaultValue = Now
        tbl.Columns("iteminventory_modifyby").DefaultValue = ""
        tbl.Columns("iteminventory_modifydate").DefaultValue = Now
        tbl.Columns("iteminventory_buypricedefault").DefaultValue = 0
        tbl.Columns("iteminventory_sellpricedefault").DefaultValue = 0
        tbl.Columns("iteminventory_discountdefault").DefaultValue = 0
        tbl.Columns("iteminventory_minsupplies").DefaultValue = 0
        tbl.Columns("iteminventory_maxsupplies").DefaultValue = 0
        ' A .NET custom numeric format string with group separators and two fixed decimals.
        ' Formatting 1234.5 with it gives "1,234.50" under a culture that groups with commas and
        ' uses a period for decimals. Here it is only stored as row data; this class never applies
        ' it.
        tbl.Columns("iteminventory_format").DefaultValue = "#,##0.00"
        tbl.Columns("iteminventorytype_id").DefaultValue = ""
        tbl.Columns("iteminventorysubtype_id").DefaultValue = ""
        tbl.Columns("iteminventorygroup_id").DefaultValue = ""
        tbl.Columns("iteminventorysubgroup_id").DefaultValue = ""
        ' The unit type, unit and region ids default to the text "0", while the type, subtype,
        ' group, subgroup, season and channel ids default to empty.
        tbl.Columns("iteminventoryunittype_id").DefaultValue = "0"
        tbl.Columns("iteminventoryunit_id").DefaultValue = "0"
        tbl.Columns("region_id").DefaultValue = "0"
        tbl.Columns("season_id").DefaultValue = ""
        tbl.Columns("channel_id").DefaultValue = ""
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

#End Region

#Region "ITEMINVENTORYBUFFER"

    ''' <summary>
    ''' Returns per-branch stock limits for an item. Each row pairs an iteminventory_id and a Long
    ''' line with a branch_id and Decimal min and max values. No key stops two rows for the same
    ''' item and branch, so duplicates must be prevented by the code that fills the table.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorybuffer() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("iteminventory_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorybuffer_line", GetType(Long)))
        tbl.Columns.Add(New DataColumn("iteminventorybuffer_min", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("iteminventorybuffer_max", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("branch_id", GetType(String)))

        tbl.Columns("iteminventory_id").DefaultValue = ""
        tbl.Columns("iteminventorybuffer_line").DefaultValue = 0
        tbl.Columns("iteminventorybuffer_min").DefaultValue = 0
        tbl.Columns("iteminventorybuffer_max").DefaultValue = 0
        tbl.Columns("branch_id").DefaultValue = "0"

        Return tbl
    End Function

#End Region

#Region "ITEMINVENTORYPROP"

    ''' <summary>
    ''' Returns the item property table. It carries the same text name, value and description as the
    ''' other property tables, but only a Long line and no separate prop number column.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventoryprop() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("iteminventory_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryprop_line", GetType(Long)))
        tbl.Columns.Add(New DataColumn("iteminventoryprop_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryprop_value", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryprop_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        tbl.Columns("iteminventory_id").DefaultValue = ""
        tbl.Columns("iteminventoryprop_line").DefaultValue = 0
        tbl.Columns("iteminventoryprop_name").DefaultValue = ""
        tbl.Columns("iteminventoryprop_value").DefaultValue = ""
        tbl.Columns("iteminventoryprop_descr").DefaultValue = ""
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

#End Region

#Region "ITEMINVENTORY RULE PRICE"

    ''' <summary>
    ''' Returns dated price rules per item: a Long line, a description, an entry date, start and end
    ''' dates, and two Decimal amounts in the _idr and _foreign columns, plus a currency id. Several
    ''' rules can exist for one item, since nothing here makes the line or the date range unique.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventoryruleprice() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("iteminventory_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryruleprice_line", GetType(Long)))
        tbl.Columns.Add(New DataColumn("iteminventoryruleprice_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryruleprice_date", GetType(Date)))
        tbl.Columns.Add(New DataColumn("iteminventoryruleprice_datestart", GetType(Date)))
        tbl.Columns.Add(New DataColumn("iteminventoryruleprice_dateend", GetType(Date)))
        tbl.Columns.Add(New DataColumn("iteminventoryruleprice_idr", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("iteminventoryruleprice_foreign", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("iteminventoryruleprice_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("currency_id", GetType(String)))

        tbl.Columns("iteminventory_id").DefaultValue = ""
        tbl.Columns("iteminventoryruleprice_line").DefaultValue = 0
        tbl.Columns("iteminventoryruleprice_descr").DefaultValue = ""
        ' All three dates default to Now, read on three consecutive lines, so a fresh rule starts
        ' and ends within a fraction of a second of its entry date. The range only spans a real
        ' period once datestart and dateend are set.
        tbl.Columns("iteminventoryruleprice_date").DefaultValue = Now
        tbl.Columns("iteminventoryruleprice_datestart").DefaultValue = Now
        tbl.Columns("iteminventoryruleprice_dateend").DefaultValue = Now
        tbl.Columns("iteminventoryruleprice_idr").DefaultValue = 0
        tbl.Columns("iteminventoryruleprice_foreign").DefaultValue = 0
        tbl.Columns("iteminventoryruleprice_isdisabled").DefaultValue = 0
        ' currency_id starts as the text "0" while both amounts start at Decimal 0.
        tbl.Columns("currency_id").DefaultValue = "0"

        Return tbl
    End Function

#End Region

#Region "ITEMINVENTORY RULE DISC"

    ''' <summary>
    ''' Returns discount rules per item. They mirror the price rules, with a line, a description and
    ''' three dates, but hold one percent and no currency.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventoryruledisc() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("iteminventory_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryruledisc_line", GetType(Long)))
        tbl.Columns.Add(New DataColumn("iteminventoryruledisc_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryruledisc_date", GetType(Date)))
        tbl.Columns.Add(New DataColumn("iteminventoryruledisc_datestart", GetType(Date)))
        tbl.Columns.Add(New DataColumn("iteminventoryruledisc_dateend", GetType(Date)))
        ' The percent is a Long, so only whole percents fit. Assigning 12.5 goes through
        ' Convert.ToInt64, which rounds halves to even: it stores 12, while 13.5 stores 14.
        tbl.Columns.Add(New DataColumn("iteminventoryruledisc_percent", GetType(Long)))
        tbl.Columns.Add(New DataColumn("iteminventoryruledisc_isdisabled", GetType(Boolean)))


        tbl.Columns("iteminventory_id").DefaultValue = ""
        tbl.Columns("iteminventoryruledisc_line").DefaultValue = 0
        tbl.Columns("iteminventoryruledisc_descr").DefaultValue = ""
        tbl.Columns("iteminventoryruledisc_date").DefaultValue = Now
        tbl.Columns("iteminventoryruledisc_datestart").DefaultValue = Now
        tbl.Columns("iteminventoryruledisc_dateend").DefaultValue = Now
        ' The percent starts at 0, and the disabled flag starts False, so an untouched rule row is
        ' active and gives no discount.
        tbl.Columns("iteminventoryruledisc_percent").DefaultValue = 0
        tbl.Columns("iteminventoryruledisc_isdisabled").DefaultValue = 0

        Return tbl
    End Function

#End Region

#Region "ITEMINVENTORYUNITTYPE"

    ''' <summary>
    ''' Returns the bare unit type list, an id and a name, both defaulting to empty, with no audit,
    ''' disabled or rowid columns.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventoryunittype() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("iteminventoryunittype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryunittype_name", GetType(String)))

        tbl.Columns("iteminventoryunittype_id").DefaultValue = ""
        tbl.Columns("iteminventoryunittype_name").DefaultValue = ""

        Return tbl
    End Function

#End Region

#Region "ITEMINVENTORYUNIT"

    ''' <summary>
    ''' Returns the unit table. Each unit points at its unit type through iteminventoryunittype_id,
    ''' which defaults to empty here, whereas the item table defaults the same id to "0".
    ''' </summary>
    Public Shared Function CreateTblMstIteminventoryunit() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("iteminventoryunit_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryunit_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryunittype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryunit_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventoryunit_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryunit_createdate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("iteminventoryunit_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventoryunit_modifydate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        tbl.Columns("iteminventoryunit_id").DefaultValue = ""
        tbl.Columns("iteminventoryunit_name").DefaultValue = ""
        tbl.Columns("iteminventoryunittype_id").DefaultValue = ""
        tbl.Columns("iteminventoryunit_isdisabled").DefaultValue = 0
        tbl.Columns("iteminventoryunit_createby").DefaultValue = ""
        tbl.Columns("iteminventoryunit_createdate").DefaultValue = Now
        tbl.Columns("iteminventoryunit_modifyby").DefaultValue = ""
        tbl.Columns("iteminventoryunit_modifydate").DefaultValue = Now
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

#End Region

#Region "REGION"

    ''' <summary>
    ''' Returns the region table with names, a pic text, a group flag with parent and path text,
    ''' audit pairs, a strukturunit_id link and an external id. Every column has a default; parent
    ''' and path both start empty, and nothing here derives the path from the parent.
    ''' </summary>
    Public Shared Function CreateTblMstRegion() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_nameshort", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("region_pic", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_isgroup", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("region_parent", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_path", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_createdate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("region_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_modifydate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_extid", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        ' region_id defaults to empty here, while CreateTblMstBranchRegion and the item inventory
        ' group tables default it to "0".
        tbl.Columns("region_id").DefaultValue = ""
        tbl.Columns("region_name").DefaultValue = ""
        tbl.Columns("region_nameshort").DefaultValue = ""
        tbl.Columns("region_isdisabled").DefaultValue = 0
        tbl.Columns("region_pic").DefaultValue = ""
        tbl.Columns("region_isgroup").DefaultValue = 0
        tbl.Columns("region_parent").DefaultValue = ""
        tbl.Columns("region_path").DefaultValue = ""
        tbl.Columns("region_createby").DefaultValue = ""
        tbl.Columns("region_createdate").DefaultValue = Now
        tbl.Columns("region_modifyby").DefaultValue = ""
        tbl.Columns("region_modifydate").DefaultValue = Now
        tbl.Columns("strukturunit_id").DefaultValue = ""
        tbl.Columns("region_extid").DefaultValue = ""
        tbl.Columns("rowid").DefaultValue = ""


        Return tbl
    End Function

    ''' <summary>
    ''' Returns the region property table, laid out like the account and branch property tables with
    ''' region_id as the owning key. The Long line and number both start at 0.
    ''' </summary>
    Public Shared Function CreateTblMstRegionprop() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("regionprop_line", GetType(Long)))
        tbl.Columns.Add(New DataColumn("regionprop_number", GetType(Long)))
        tbl.Columns.Add(New DataColumn("regionprop_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("regionprop_value", GetType(String)))
        tbl.Columns.Add(New DataColumn("regionprop_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        tbl.Columns("region_id").DefaultValue = ""
        tbl.Columns("regionprop_line").DefaultValue = 0
        tbl.Columns("regionprop_number").DefaultValue = 0
        tbl.Columns("regionprop_name").DefaultValue = ""
        tbl.Columns("regionprop_value").DefaultValue = ""
        tbl.Columns("regionprop_descr").DefaultValue = ""
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

#End Region

#Region "REGION-BRANCH"

    ''' <summary>
    ''' Declared with no return type, so it returns Object and needs a conversion to DataTable under
    ''' Option Strict On. It has the same three columns as CreateTblMstBranchRegion, but branch_id
    ''' defaults to "0" and region_id to empty.
    ''' </summary>
    Public Shared Function CreateTblMstRegionBranch()
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("branch_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("selected", GetType(Boolean)))

        tbl.Columns("region_id").DefaultValue = ""
        tbl.Columns("branch_id").DefaultValue = "0"
        tbl.Columns("selected").DefaultValue = 0

        Return tbl
    End Function

#End Region

#Region "STRUKTUR UNIT"

    ''' <summary>
    ''' Returns the struktur unit table: three name variants, a pic text, parent and path text,
    ''' group and disabled flags, audit pairs, and level and cost center ids.
    ''' </summary>
    Public Shared Function CreateTblMstStrukturunit() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunit_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunit_nameshort", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunit_namereport", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunit_pic", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunit_parent", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunit_path", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunit_isgroup", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("strukturunit_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("strukturunit_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunit_createdate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("strukturunit_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunit_modifydate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("strukturunitlevel_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunitcostcenter_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        tbl.Columns("strukturunit_id").DefaultValue = ""
        tbl.Columns("strukturunit_name").DefaultValue = ""
        tbl.Columns("strukturunit_nameshort").DefaultValue = ""
        tbl.Columns("strukturunit_namereport").DefaultValue = ""
        tbl.Columns("strukturunit_pic").DefaultValue = ""
        ' strukturunit_parent starts as the text "0", whereas the account, branch and region
        ' parents start empty, so a root check has to match the form used by each table.
        tbl.Columns("strukturunit_parent").DefaultValue = "0"
        tbl.Columns("strukturunit_path").DefaultValue = ""
        tbl.Columns("strukturunit_isgroup").DefaultValue = 0
        tbl.Columns("strukturunit_isdisabled").DefaultValue = 0
        tbl.Columns("strukturunit_createby").DefaultValue = ""
        tbl.Columns("strukturunit_createdate").DefaultValue = Now
        tbl.Columns("strukturunit_modifyby").DefaultValue = ""
        tbl.Columns("strukturunit_modifydate").DefaultValue = Now
        tbl.Columns("strukturunitlevel_id").DefaultValue = ""
        tbl.Columns("strukturunitcostcenter_id").DefaultValue = ""
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

    ''' <summary>
    ''' Returns the struktur unit property table, laid out like the other property tables with two
    ''' Long columns, line and number, that both default to 0.
    ''' </summary>
    Public Shared Function CreateTblMstStrukturunitprop() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunitprop_line", GetType(Long)))
        tbl.Columns.Add(New DataColumn("strukturunitprop_number", GetType(Long)))
        tbl.Columns.Add(New DataColumn("strukturunitprop_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunitprop_value", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunitprop_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        tbl.Columns("strukturunit_id").DefaultValue = ""
        tbl.Columns("strukturunitprop_line").DefaultValue = 0
        tbl.Columns("strukturunitprop_number").DefaultValue = 0
        tbl.Columns("strukturunitprop_name").DefaultValue = ""
        tbl.Columns("strukturunitprop_value").DefaultValue = ""
        tbl.Columns("strukturunitprop_descr").DefaultValue = ""
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

    ''' <summary>
    ''' Returns approval entries for a struktur unit: a Long line and seq, a name, position and
    ''' description, a Long value, a date, a disabled flag, header text, Decimal minimum and maximum
    ''' bounds, and a username. Both bounds default to 0, so an untouched row describes the range 0
    ''' to 0.
    ''' </summary>
    Public Shared Function CreateTblMstStrukturunitApproval() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunitapprovalauth_line", GetType(Long)))
        tbl.Columns.Add(New DataColumn("strukturunitapprovalauth_seq", GetType(Long)))
        tbl.Columns.Add(New DataColumn("strukturunitapprovalauth_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunitapprovalauth_position", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunitapprovalauth_descr", GetType(String)))
        ' The value column holds whole numbers only, while the min and max bounds below are
        ' Decimal and can hold fractions such as 1500.50.
        tbl.Columns.Add(New DataColumn("strukturunitapprovalauth_value", GetType(Long)))
        tbl.Columns.Add(New DataColumn("strukturunitapprovalauth_date", GetType(Date)))
        tbl.Columns.Add(New DataColumn("strukturunitapprovalauth_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("strukturunitapprovalauth_header", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunitapprovalauth_minvalues", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("strukturunitapprovalauth_maxvalues", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("username", GetType(String)))

        tbl.Columns("strukturunit_id").DefaultValue = ""
        ' line and seq both start at 0, so entries added without setting seq all share the same
        ' position in any ordering by seq.
        tbl.Columns("strukturunitapprovalauth_line").DefaultValue = 0
        tbl.Columns("strukturunitapprovalauth_seq").DefaultValue = 0
        tbl.Columns("strukturunitapprovalauth_name").DefaultValue = ""
        tbl.Columns("strukturunitapprovalauth_position").DefaultValue = ""
        tbl.Columns("strukturunitapprovalauth_descr").DefaultValue = ""
        tbl.Columns("strukturunitapprovalauth_value").DefaultValue = 0
        tbl.Columns("strukturunitapprovalauth_date").DefaultValue = Now
        tbl.Columns("strukturunitapprovalauth_isdisabled").DefaultValue = 0
        tbl.Columns("strukturunitapprovalauth_header").DefaultValue = ""
        tbl.Columns("strukturunitapprovalauth_minvalues").DefaultValue = 0
        tbl.Columns("strukturunitapprovalauth_maxvalues").DefaultValue = 0
        ' username defaults to the text "0" rather than an empty string, unlike the other text
        ' columns in this table.
        tbl.Columns("username").DefaultValue = "0"

        Return tbl
    End Function

#End Region

#Region "TRANSAKSI"

    ''' <summary>
    ''' Returns the transaction master table: id, name, description, disabled flag, audit pairs, a
    ''' transaksitype_id and a rowid. All columns default, with text empty, the flag False and dates
    ''' at build time.
    ''' </summary>
    Public Shared Function CreateTblMstTransaksi() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("transaksi_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("transaksi_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("transaksi_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("transaksi_isdisabled", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("transaksi_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("transaksi_createdate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("transaksi_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("transaksi_modifydate", GetType(Date)))
        tbl.Columns.Add(New DataColumn("transaksitype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        tbl.Columns("transaksi_id").DefaultValue = ""
        tbl.Columns("transaksi_name").DefaultValue = ""
        tbl.Columns("transaksi_descr").DefaultValue = ""
        tbl.Columns("transaksi_isdisabled").DefaultValue = 0
        tbl.Columns("transaksi_createby").DefaultValue = ""
        tbl.Columns("transaksi_createdate").DefaultValue = Now
        tbl.Columns("transaksi_modifyby").DefaultValue = ""
        tbl.Columns("transaksi_modifydate").DefaultValue = Now
        tbl.Columns("transaksitype_id").DefaultValue = ""
        tbl.Columns("rowid").DefaultValue = ""


        Return tbl
    End Function

    ''' <summary>
    ''' Returns the transaction property table. Like the item property table, it has a Long line but
    ''' no separate number column.
    ''' </summary>
    Public Shared Function CreateTblMstTransaksiprop() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("transaksi_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("transaksiprop_line", GetType(Long)))
        tbl.Columns.Add(New DataColumn("transaksiprop_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("transaksiprop_value", GetType(String)))
        tbl.Columns.Add(New DataColumn("transaksiprop_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(String)))

        tbl.Columns("transaksi_id").DefaultValue = ""
        tbl.Columns("transaksiprop_line").DefaultValue = 0
        tbl.Columns("transaksiprop_name").DefaultValue = ""
        tbl.Columns("transaksiprop_value").DefaultValue = ""
        tbl.Columns("transaksiprop_descr").DefaultValue = ""
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

    ''' <summary>
    ''' Declared with no return type, so it returns Object. Each row links a transaction to an
    ''' account with a dk text code and a selected flag, and carries copies of the account's name,
    ''' group and disabled values, so a row can be displayed without looking up the account table.
    ''' </summary>
    Public Shared Function CreateTblMstTransaksiacc()
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("transaksi_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("dk", GetType(String)))
        tbl.Columns.Add(New DataColumn("selected", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("acc_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("acc_isgroup", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("acc_isdisabled", GetType(Boolean)))

        tbl.Columns("transaksi_id").DefaultValue = ""
        ' acc_id defaults to "0" and dk to empty. The copied account name and flags are not kept
        ' in step with the account table by anything here.
        tbl.Columns("acc_id").DefaultValue = "0"
        tbl.Columns("dk").DefaultValue = ""
        tbl.Columns("selected").DefaultValue = 0
        tbl.Columns("acc_name").DefaultValue = ""
        tbl.Columns("acc_isgroup").DefaultValue = 0
        tbl.Columns("acc_isdisabled").DefaultValue = 0

        Return tbl
    End Function

    ''' <summary>
    ''' Returns a selectable list of partner types: a leading selected flag, then id, name and
    ''' description text. All four columns have defaults, so a new row starts unselected with empty
    ''' text.
    ''' </summary>
    Public Shared Function CreateTblMstTransaksiRekananType() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("selected", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("rekanantype_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("rekanantype_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("rekanantype_descr", GetType(String)))

        tbl.Columns("selected").DefaultValue = 0
        tbl.Columns("rekanantype_id").DefaultValue = ""
        tbl.Columns("rekanantype_name").DefaultValue = ""
        tbl.Columns("rekanantype_descr").DefaultValue = ""

        Return tbl
    End Function

    ''' <summary>
    ''' Returns transaction-to-item-group links with a leading selected flag and a per-link disabled
    ''' flag. It is declared As DataTable and sets defaults, unlike
    ''' CreateTblMstIteminventorygroupTransaksi, so its new rows read False and empty text rather
    ''' than DBNull.
    ''' </summary>
    Public Shared Function CreateTblMstTransaksiItemInventoryGroup() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("selected", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("transaksi_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("transaksiiteminventorygroup_isdisabled", GetType(Boolean)))

        tbl.Columns("selected").DefaultValue = 0
        tbl.Columns("transaksi_id").DefaultValue = ""
        tbl.Columns("iteminventorygroup_id").DefaultValue = ""
        tbl.Columns("transaksiiteminventorygroup_isdisabled").DefaultValue = 0

        Return tbl
    End Function

#End Region

End Class
