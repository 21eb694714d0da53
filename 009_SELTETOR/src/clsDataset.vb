''' <summary>
''' Builds empty DataTables that hold only a schema, for channels, users, groups, programs,
''' organisational units, approvals, business partners, projects, assets, currencies and inventory
''' groupings, one shared static factory method per table. Each method creates a new table, appends
''' typed columns in a fixed order and, in many tables, sets per-column defaults. DataTable.NewRow
''' copies those defaults into each row it creates, and columns without a default start as DBNull.
''' No method adds rows, keys, relations or a table name, and the methods share no state, so every
''' call returns an independent table that callers fill, bind or merge themselves. Defaults are
''' always assigned after the matching column is added, because looking up a column by a name not
''' yet in the collection returns Nothing.
''' </summary>
Public Class clsDataset
    ''' <summary>
    ''' Channel lookup schema with two String columns and no defaults, so a row from NewRow holds
    ''' DBNull in both until assigned. CreateTblMstChannel repeats these two names as its first two
    ''' columns and adds number, report name and a disabled flag.
    ''' </summary>
    Public Shared Function CreateTblChannel() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        ' The Add order fixes the ordinals: channel_id is column 0 and channel_name column 1.
        ' Inserting a column earlier in the sequence would shift the ordinal of every later
        ' column.
        dataTable.Columns.Add(New DataColumn("channel_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("channel_name", GetType(String)))

        Return dataTable
    End Function

    ''' <summary>
    ''' User record schema with eleven columns, of which only five get a default. user_fullname,
    ''' user_isdisabled, user_default_channel_id, the two channel permission flags and systemuser
    ''' therefore start as DBNull in a new row.
    ''' </summary>
    Public Shared Function CreateTblUser() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("username", GetType(String)))
        dataTable.Columns.Add(New DataColumn("user_password", GetType(String)))
        dataTable.Columns.Add(New DataColumn("user_fullname", GetType(String)))
        dataTable.Columns.Add(New DataColumn("user_isdisabled", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("user_default_channel_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("user_can_change_channel", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("user_can_browse_channel", GetType(Boolean)))
        ' The three organisational keys are typed String here, matching the String key columns of
        ' the same names in CreateTblMstRegion, CreateTblMstBranch and CreateTblMstStrukturunit,
        ' so values can be compared across those tables without conversion.
        dataTable.Columns.Add(New DataColumn("region_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("branch_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("systemuser", GetType(Boolean)))

        ' These assignments must come after the Add calls. Columns("username") returns Nothing for
        ' a name that is not yet present, and setting DefaultValue on Nothing raises
        ' NullReferenceException. Defaults affect only rows created later through NewRow. Column
        ' lookup by name ignores case unless two columns differ only by case.
        dataTable.Columns("username").DefaultValue = ""
        ' The organisational keys default to the text "0" rather than DBNull. A new user row that
        ' the caller never assigns therefore carries "0" in region_id, branch_id and
        ' strukturunit_id.
        dataTable.Columns("region_id").DefaultValue = "0"
        dataTable.Columns("branch_id").DefaultValue = "0"
        dataTable.Columns("strukturunit_id").DefaultValue = "0"
        ' Every row created by NewRow gets this same fixed string in user_password until the
        ' caller overwrites it. CreateTblGroupUser has a user_password column with no default, so
        ' its new rows hold DBNull there instead.
        dataTable.Columns("user_password").DefaultValue = "DEFAULT_PASSWORD_HASH"

        Return dataTable
    End Function

    ''' <summary>
    ''' Order-document master with three String columns, all defaulted. A fresh row therefore never
    ''' holds DBNull: document_id starts as "0" and the name and description start as non-null text.
    ''' </summary>
    Public Shared Function CreateTblMstOrderDocument() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("document_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("document_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("document_descr", GetType(String)))
      
        dataTable.Columns("document_id").DefaultValue = "0"
        dataTable.Columns("document_name").DefaultValue = ""
        dataTable.Columns("document_descr").DefaultValue = ""

        Return dataTable
    End Function

    ''' <summary>
    ''' Selection list of regions. The leading Boolean "selected" column has no default, so each new
    ''' row reports DBNull for it until a caller sets True or False. The region key and name use the
    ''' same column names as CreateTblMstRegion.
    ''' </summary>
    Public Shared Function CreateTblUserRegion() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("selected", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("region_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("region_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("region_isdisabled", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("region_isdefault", GetType(Boolean)))
        Return dataTable
    End Function

    ''' <summary>
    ''' Branch selection list with the same layout as CreateTblUserRegion: a "selected" flag at
    ''' ordinal 0, then key, name, disabled flag and a default-marker flag. None of these columns
    ''' has a default value.
    ''' </summary>
    Public Shared Function CreateTblUserBranch() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("selected", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("branch_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("branch_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("branch_isdisabled", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("branch_isdefault", GetType(Boolean)))
        Return dataTable
    End Function

    ''' <summary>
    ''' Organisational-unit selection list laid out like the region and branch lists. Its
    ''' default-marker column is named userstrukturunit_isdefault rather than following the
    ''' strukturunit_ prefix, so any name-based access must use that exact spelling.
    ''' </summary>
    Public Shared Function CreateTblUserStrukturunit() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("selected", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("strukturunit_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("strukturunit_isdisabled", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("userstrukturunit_isdefault", GetType(Boolean)))
        Return dataTable
    End Function

    ''' <summary>
    ''' Group schema whose group_id is a Long (Int64), not the String used for most master keys in
    ''' this class. CreateTblUserGroup and CreateTblProgramGroup repeat these four columns after a
    ''' leading Boolean selection column, so their group_id values compare directly with this
    ''' table's.
    ''' </summary>
    Public Shared Function CreateTblGroup() As DataTable
        Dim dataTable As New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("group_id", GetType(Long)))
        dataTable.Columns.Add(New DataColumn("group_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("group_description", GetType(String)))
        dataTable.Columns.Add(New DataColumn("group_isdisabled", GetType(Boolean)))

        Return dataTable
    End Function

    ''' <summary>
    ''' Program schema with eleven columns and no defaults. program_id and programtype_id are Long,
    ''' and the remaining descriptive fields are String, apart from the Boolean disabled flag. Every
    ''' column starts as DBNull in a new row.
    ''' </summary>
    Public Shared Function CreateTblProgram() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("program_id", GetType(Long)))
        dataTable.Columns.Add(New DataColumn("programtype_id", GetType(Long)))
        dataTable.Columns.Add(New DataColumn("program_title", GetType(String)))
        dataTable.Columns.Add(New DataColumn("program_icon", GetType(String)))
        dataTable.Columns.Add(New DataColumn("program_ns", GetType(String)))
        dataTable.Columns.Add(New DataColumn("program_dll", GetType(String)))
        dataTable.Columns.Add(New DataColumn("program_instance", GetType(String)))
        dataTable.Columns.Add(New DataColumn("program_creator", GetType(String)))
        dataTable.Columns.Add(New DataColumn("program_parameter", GetType(String)))
        dataTable.Columns.Add(New DataColumn("program_description", GetType(String)))
        dataTable.Columns.Add(New DataColumn("program_isdisabled", GetType(Boolean)))

        Return dataTable
    End Function

    ''' <summary>
    ''' Group-membership view of users: user_isselected at ordinal 0, followed by the user columns
    ''' of CreateTblUser without region_id, branch_id and strukturunit_id. No defaults are set here,
    ''' so username and user_password start as DBNull rather than receiving the defaults that
    ''' CreateTblUser assigns.
    ''' </summary>
    Public Shared Function CreateTblGroupUser() As DataTable
        Dim DataTable As DataTable = New DataTable
        DataTable.Columns.Clear()
        DataTable.Columns.Add(New DataColumn("user_isselected", GetType(Boolean)))
        DataTable.Columns.Add(New DataColumn("username", GetType(String)))
        DataTable.Columns.Add(New DataColumn("user_password", GetType(String)))
        DataTable.Columns.Add(New DataColumn("user_fullname", GetType(String)))
        DataTable.Columns.Add(New DataColumn("user_isdisabled", GetType(Boolean)))
        DataTable.Columns.Add(New DataColumn("user_default_channel_id", GetType(String)))
        DataTable.Columns.Add(New DataColumn("user_can_change_channel", GetType(Boolean)))
        DataTable.Columns.Add(New DataColumn("user_can_browse_channel", GetType(Boolean)))
        ' systemuser is the last column here, at ordinal 8, whereas in CreateTblUser it sits at
        ' ordinal 10 behind the three organisational keys. Code that copies rows between the two
        ' tables by position would therefore misalign; copying by name does not.
        DataTable.Columns.Add(New DataColumn("systemuser", GetType(Boolean)))
        Return DataTable
    End Function

    ''' <summary>
    ''' Program list for a group: the same eleven columns as CreateTblProgram, preceded by
    ''' program_isselected. Every program column sits one ordinal higher than in CreateTblProgram,
    ''' for example program_id at 1 instead of 0.
    ''' </summary>
    Public Shared Function CreateTblGroupProgram() As DataTable
        Dim DataTable As DataTable = New DataTable
        DataTable.Columns.Clear()
        DataTable.Columns.Add(New DataColumn("program_isselected", GetType(Boolean)))
        DataTable.Columns.Add(New DataColumn("program_id", GetType(Long)))
        DataTable.Columns.Add(New DataColumn("programtype_id", GetType(Long)))
        DataTable.Columns.Add(New DataColumn("program_title", GetType(String)))
        DataTable.Columns.Add(New DataColumn("program_icon", GetType(String)))
        DataTable.Columns.Add(New DataColumn("program_ns", GetType(String)))
        DataTable.Columns.Add(New DataColumn("program_dll", GetType(String)))
        DataTable.Columns.Add(New DataColumn("program_instance", GetType(String)))
        DataTable.Columns.Add(New DataColumn("program_creator", GetType(String)))
        DataTable.Columns.Add(New DataColumn("program_parameter", GetType(String)))
        DataTable.Columns.Add(New DataColumn("program_description", GetType(String)))
        DataTable.Columns.Add(New DataColumn("program_isdisabled", GetType(Boolean)))
        Return DataTable
    End Function

    ''' <summary>
    ''' Group list for a single user. Its selection column is named "selected", while
    ''' CreateTblProgramGroup names the equivalent column group_isselected. The other four columns
    ''' match CreateTblGroup in name, type and order.
    ''' </summary>
    Public Shared Function CreateTblUserGroup() As DataTable
        Dim DataTable As DataTable = New DataTable
        DataTable.Columns.Clear()
        DataTable.Columns.Add(New DataColumn("selected", GetType(Boolean)))
        DataTable.Columns.Add(New DataColumn("group_id", GetType(Long)))
        DataTable.Columns.Add(New DataColumn("group_name", GetType(String)))
        DataTable.Columns.Add(New DataColumn("group_description", GetType(String)))
        DataTable.Columns.Add(New DataColumn("group_isdisabled", GetType(Boolean)))

        Return DataTable
    End Function

    ''' <summary>
    ''' Reduced program list for a user, holding only key, title, description and disabled flag
    ''' after the "selected" column. program_id stays Long, so it lines up with program_id in
    ''' CreateTblProgram and CreateTblGroupProgram.
    ''' </summary>
    Public Shared Function CreateTblUserProgram() As DataTable
        Dim DataTable As DataTable = New DataTable
        DataTable.Columns.Clear()
        DataTable.Columns.Add(New DataColumn("selected", GetType(Boolean)))
        DataTable.Columns.Add(New DataColumn("program_id", GetType(Long)))
        DataTable.Columns.Add(New DataColumn("program_title", GetType(String)))
        DataTable.Columns.Add(New DataColumn("program_description", GetType(String)))
        DataTable.Columns.Add(New DataColumn("program_isdisabled", GetType(Boolean)))
        Return DataTable
    End Function

    ''' <summary>
    ''' Group list for a single program, with the same four group columns as CreateTblGroup behind a
    ''' group_isselected flag. None of the five columns has a default.
    ''' </summary>
    Public Shared Function CreateTblProgramGroup() As DataTable
        Dim DataTable As DataTable = New DataTable
        DataTable.Columns.Clear()
        DataTable.Columns.Add(New DataColumn("group_isselected", GetType(Boolean)))
        DataTable.Columns.Add(New DataColumn("group_id", GetType(Long)))
        DataTable.Columns.Add(New DataColumn("group_name", GetType(String)))
        DataTable.Columns.Add(New DataColumn("group_description", GetType(String)))
        DataTable.Columns.Add(New DataColumn("group_isdisabled", GetType(Boolean)))
        Return DataTable
    End Function

    ''' <summary>
    ''' Full channel master with five columns, every one defaulted, so a row from NewRow has no
    ''' DBNull values.
    ''' </summary>
    Public Shared Function CreateTblMstChannel() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("channel_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("channel_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("channel_number", GetType(String)))
        dataTable.Columns.Add(New DataColumn("channel_namereport", GetType(String)))
        dataTable.Columns.Add(New DataColumn("channel_isdisabled", GetType(Boolean)))

        dataTable.Columns("channel_id").DefaultValue = ""
        dataTable.Columns("channel_name").DefaultValue = ""
        dataTable.Columns("channel_number").DefaultValue = ""
        dataTable.Columns("channel_namereport").DefaultValue = ""
        ' The default is the Integer 0, but the column is Boolean, and DataColumn converts an
        ' assigned default to the column's DataType. The stored default is therefore False, and
        ' new channels start with channel_isdisabled False.
        dataTable.Columns("channel_isdisabled").DefaultValue = 0

        Return dataTable
    End Function

    ''' <summary>
    ''' Organisational-unit master with eleven columns, all defaulted. It describes a hierarchy
    ''' through strukturunit_parent and strukturunit_path, and strukturunit_isgroup marks a row as a
    ''' grouping node rather than a leaf.
    ''' </summary>
    Public Shared Function CreateTblMstStrukturunit() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("strukturunit_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("strukturunit_nameshort", GetType(String)))
        dataTable.Columns.Add(New DataColumn("strukturunit_namereport", GetType(String)))
        dataTable.Columns.Add(New DataColumn("strukturunit_pic", GetType(String)))
        dataTable.Columns.Add(New DataColumn("strukturunit_parent", GetType(String)))
        dataTable.Columns.Add(New DataColumn("strukturunit_path", GetType(String)))
        dataTable.Columns.Add(New DataColumn("strukturunit_isgroup", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("strukturunit_isdisabled", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("strukturlevel_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("costcenter_id", GetType(String)))

        dataTable.Columns("strukturunit_id").DefaultValue = ""
        dataTable.Columns("strukturunit_name").DefaultValue = ""
        dataTable.Columns("strukturunit_nameshort").DefaultValue = ""
        dataTable.Columns("strukturunit_namereport").DefaultValue = ""
        ' Columns that share names with keys in other tables (strukturunit_pic,
        ' strukturunit_parent, strukturlevel_id, costcenter_id) default to the text "0", while the
        ' name fields default to non-null text. A new unit therefore starts with parent "0" and a
        ' path with no characters until the caller builds one.
        dataTable.Columns("strukturunit_pic").DefaultValue = "0"
        dataTable.Columns("strukturunit_parent").DefaultValue = "0"
        dataTable.Columns("strukturunit_path").DefaultValue = ""
        ' The Integer 0 is converted to the Boolean False on assignment, so both flags start False
        ' in a new row.
        dataTable.Columns("strukturunit_isgroup").DefaultValue = 0
        dataTable.Columns("strukturunit_isdisabled").DefaultValue = 0
        dataTable.Columns("strukturlevel_id").DefaultValue = "0"
        dataTable.Columns("costcenter_id").DefaultValue = "0"

        Return dataTable
    End Function

    ''' <summary>
    ''' Approval-rule schema with eighteen columns, and every column gets a default on the lines
    ''' below, so NewRow never leaves a DBNull. It mixes String, Long, Decimal and Boolean types,
    ''' and each default is converted to its column's type when assigned.
    ''' </summary>
    Public Shared Function CreateTblMstApproval() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("line", GetType(Long)))
        dataTable.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("type", GetType(String)))
        dataTable.Columns.Add(New DataColumn("username", GetType(String)))
        dataTable.Columns.Add(New DataColumn("position", GetType(String)))
        dataTable.Columns.Add(New DataColumn("amount", GetType(Long)))
        dataTable.Columns.Add(New DataColumn("approval_type", GetType(String)))
        dataTable.Columns.Add(New DataColumn("approval_priority", GetType(Long)))
        dataTable.Columns.Add(New DataColumn("min_value", GetType(Decimal)))
        dataTable.Columns.Add(New DataColumn("max_value", GetType(Decimal)))
        ' Five Boolean flag columns are added in sequence. Each is defaulted to False further
        ' down, by converting the Integer 0.
        dataTable.Columns.Add(New DataColumn("RG", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("CE", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("MT", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("RO", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("TN", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("isdisabled", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("alternate", GetType(String)))

        dataTable.Columns("id").DefaultValue = 0
        dataTable.Columns("line").DefaultValue = 0
        dataTable.Columns("strukturunit_id").DefaultValue = ""
        dataTable.Columns("type").DefaultValue = ""
        ' username defaults to the text "0" here, unlike CreateTblUser, where username defaults to
        ' non-null text with no characters.
        dataTable.Columns("username").DefaultValue = "0"
        dataTable.Columns("position").DefaultValue = ""
        dataTable.Columns("amount").DefaultValue = 0
        dataTable.Columns("approval_type").DefaultValue = ""
        dataTable.Columns("approval_priority").DefaultValue = 0
        dataTable.Columns("min_value").DefaultValue = 0
        dataTable.Columns("max_value").DefaultValue = 0
        dataTable.Columns("RG").DefaultValue = 0
        dataTable.Columns("CE").DefaultValue = 0
        dataTable.Columns("MT").DefaultValue = 0
        dataTable.Columns("RO").DefaultValue = 0
        dataTable.Columns("TN").DefaultValue = 0
        dataTable.Columns("isdisabled").DefaultValue = 0
        dataTable.Columns("alternate").DefaultValue = ""

        Return dataTable
    End Function

    ' Master Prototype'''
    '_________________________________________________________________________________

    Public Shared Function CreateTblMstStrukturlevel() As DataTable
        ' Two-column lookup for organisational levels, both String and both defaulted. Its
        ' strukturlevel_id matches the column of the same name in CreateTblMstStrukturunit, where
        ' that column defaults to "0" rather than to text with no characters.
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("strukturlevel_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("strukturlevel_name", GetType(String)))

        dataTable.Columns("strukturlevel_id").DefaultValue = ""
        dataTable.Columns("strukturlevel_name").DefaultValue = ""

        Return dataTable
    End Function

    ''' <summary>
    ''' Two-column cost-centre lookup, laid out like CreateTblMstStrukturlevel. costcenter_id here
    ''' defaults to text with no characters, while the matching column in CreateTblMstStrukturunit
    ''' defaults to "0".
    ''' </summary>
    Public Shared Function CreateTblMstCostcenter() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("costcenter_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("costcenter_name", GetType(String)))

        dataTable.Columns("costcenter_id").DefaultValue = ""
        dataTable.Columns("costcenter_name").DefaultValue = ""

        Return dataTable
    End Function

    ''' <summary>
    ''' Lookup of partner types with key, name and description, all String and all defaulted.
    ''' CreateTblMstRekanan refers to it by a column of the same name, rekanantype_id, which there
    ''' defaults to "0".
    ''' </summary>
    Public Shared Function CreateTblMstRekanantype() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("rekanantype_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanantype_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanantype_descr", GetType(String)))

        dataTable.Columns("rekanantype_id").DefaultValue = ""
        dataTable.Columns("rekanantype_name").DefaultValue = ""
        dataTable.Columns("rekanantype_descr").DefaultValue = ""

        Return dataTable
    End Function

    ''' <summary>
    ''' Branch master with eight columns, all defaulted. The seven String columns default to
    ''' non-null text, and branch_isdisabled converts 0 to False. branch_id is String, matching
    ''' branch_id in CreateTblUser and CreateTblUserBranch.
    ''' </summary>
    Public Shared Function CreateTblMstBranch() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("branch_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("branch_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("branch_address", GetType(String)))
        dataTable.Columns.Add(New DataColumn("branch_city", GetType(String)))
        dataTable.Columns.Add(New DataColumn("branch_telp", GetType(String)))
        dataTable.Columns.Add(New DataColumn("branch_type", GetType(String)))
        dataTable.Columns.Add(New DataColumn("branch_extid", GetType(String)))
        dataTable.Columns.Add(New DataColumn("branch_isdisabled", GetType(Boolean)))

        dataTable.Columns("branch_id").DefaultValue = ""
        dataTable.Columns("branch_name").DefaultValue = ""
        dataTable.Columns("branch_address").DefaultValue = ""
        dataTable.Columns("branch_city").DefaultValue = ""
        dataTable.Columns("branch_telp").DefaultValue = ""
        dataTable.Columns("branch_type").DefaultValue = ""
        dataTable.Columns("branch_extid").DefaultValue = ""
        dataTable.Columns("branch_isdisabled").DefaultValue = 0

        Return dataTable
    End Function

    ''' <summary>
    ''' Generic first-level classification table with an id, name, description, four free String
    ''' fields and a disabled flag. Every column is defaulted, so new rows hold no DBNull.
    ''' </summary>
    Public Shared Function CreateTblMstSub1() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("sub1_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub1_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub1_descr", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub1_field1", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub1_field2", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub1_field3", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub1_field4", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub1_isdisabled", GetType(Boolean)))

        dataTable.Columns("sub1_id").DefaultValue = ""
        dataTable.Columns("sub1_name").DefaultValue = ""
        dataTable.Columns("sub1_descr").DefaultValue = ""
        dataTable.Columns("sub1_field1").DefaultValue = ""
        dataTable.Columns("sub1_field2").DefaultValue = ""
        dataTable.Columns("sub1_field3").DefaultValue = ""
        dataTable.Columns("sub1_field4").DefaultValue = ""
        dataTable.Columns("sub1_isdisabled").DefaultValue = 0

        Return dataTable
    End Function

    ''' <summary>
    ''' Second-level classification with the same shape as CreateTblMstSub1 plus a trailing sub1_id
    ''' column. Because sub1_id defaults to "0", a new sub2 row carries that value in place of a
    ''' null parent key.
    ''' </summary>
    Public Shared Function CreateTblMstSub2() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("sub2_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub2_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub2_descr", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub2_field1", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub2_field2", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub2_field3", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub2_field4", GetType(String)))
        dataTable.Columns.Add(New DataColumn("sub2_isdisabled", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("sub1_id", GetType(String)))

        dataTable.Columns("sub2_id").DefaultValue = ""
        dataTable.Columns("sub2_name").DefaultValue = ""
        dataTable.Columns("sub2_descr").DefaultValue = ""
        dataTable.Columns("sub2_field1").DefaultValue = ""
        dataTable.Columns("sub2_field2").DefaultValue = ""
        dataTable.Columns("sub2_field3").DefaultValue = ""
        dataTable.Columns("sub2_field4").DefaultValue = ""
        dataTable.Columns("sub2_isdisabled").DefaultValue = 0
        dataTable.Columns("sub1_id").DefaultValue = "0"

        Return dataTable
    End Function

    ''' <summary>
    ''' Business-partner master with twenty-two columns and a default for every one. It holds
    ''' contact, tax and buyer text fields, creation and modification stamps, a disabled flag, and
    ''' two foreign-style keys placed last.
    ''' </summary>
    Public Shared Function CreateTblMstRekanan() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("rekanan_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_badanhukum", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_namereport", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_address", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_city", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_telp", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_fax", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_email", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_url", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_pkpname", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_taxprefix", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_buyup", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_buyupposition", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_buyaddress", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_create_by", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_create_date", GetType(DateTime)))
        dataTable.Columns.Add(New DataColumn("rekanan_modified_by", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanan_modified_date", GetType(DateTime)))
        dataTable.Columns.Add(New DataColumn("rekanan_isdisabled", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("rekanantype_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("taxsign_id", GetType(String)))

        dataTable.Columns("rekanan_id").DefaultValue = ""
        dataTable.Columns("rekanan_badanhukum").DefaultValue = ""
        dataTable.Columns("rekanan_name").DefaultValue = ""
        dataTable.Columns("rekanan_namereport").DefaultValue = ""
        dataTable.Columns("rekanan_address").DefaultValue = ""
        dataTable.Columns("rekanan_city").DefaultValue = ""
        dataTable.Columns("rekanan_telp").DefaultValue = ""
        dataTable.Columns("rekanan_fax").DefaultValue = ""
        dataTable.Columns("rekanan_email").DefaultValue = ""
        dataTable.Columns("rekanan_url").DefaultValue = ""
        dataTable.Columns("rekanan_pkpname").DefaultValue = ""
        dataTable.Columns("rekanan_taxprefix").DefaultValue = ""
        dataTable.Columns("rekanan_buyup").DefaultValue = ""
        dataTable.Columns("rekanan_buyupposition").DefaultValue = ""
        dataTable.Columns("rekanan_buyaddress").DefaultValue = ""
        dataTable.Columns("rekanan_create_by").DefaultValue = ""
        ' Now is evaluated once, when this method runs, and stored as the column default. Every
        ' row later created from this table gets that same instant, not the time NewRow is called.
        ' For example, if the table is built at time T and a row is added ten minutes later, that
        ' row's create date still reads T.
        dataTable.Columns("rekanan_create_date").DefaultValue = Now
        dataTable.Columns("rekanan_modified_by").DefaultValue = ""
        dataTable.Columns("rekanan_modified_date").DefaultValue = Now
        ' The Integer 0 converts to False on the Boolean column. rekanantype_id and taxsign_id
        ' then default to the text "0", so a new partner has no null type or tax key.
        dataTable.Columns("rekanan_isdisabled").DefaultValue = 0
        dataTable.Columns("rekanantype_id").DefaultValue = "0"
        dataTable.Columns("taxsign_id").DefaultValue = "0"

        Return dataTable
    End Function

    ''' <summary>
    ''' Contact lines belonging to a partner, keyed by rekanan_id plus a Long rekanancontact_line.
    ''' The line number defaults to 0 for every new row, so nothing in this schema numbers lines or
    ''' keeps them unique; whoever adds rows must assign distinct values.
    ''' </summary>
    Public Shared Function CreateTblMstRekanancontact() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("rekanan_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanancontact_line", GetType(Long)))
        dataTable.Columns.Add(New DataColumn("rekanancontact_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanancontact_hp", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanancontact_telp", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekanancontact_email", GetType(String)))

        dataTable.Columns("rekanan_id").DefaultValue = ""
        dataTable.Columns("rekanancontact_line").DefaultValue = 0
        dataTable.Columns("rekanancontact_name").DefaultValue = ""
        dataTable.Columns("rekanancontact_hp").DefaultValue = ""
        dataTable.Columns("rekanancontact_telp").DefaultValue = ""
        dataTable.Columns("rekanancontact_email").DefaultValue = ""

        Return dataTable
    End Function

    ''' <summary>
    ''' Bank-account lines belonging to a partner, using the same rekanan_id plus Long line layout
    ''' as CreateTblMstRekanancontact. All five columns are defaulted, and each new row starts at
    ''' rekananbank_line 0.
    ''' </summary>
    Public Shared Function CreateTblMstRekananbank() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("rekanan_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekananbank_line", GetType(Long)))
        dataTable.Columns.Add(New DataColumn("rekananbank_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekananbank_rekening", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rekananbank_accountname", GetType(String)))

        dataTable.Columns("rekanan_id").DefaultValue = ""
        dataTable.Columns("rekananbank_line").DefaultValue = 0
        dataTable.Columns("rekananbank_name").DefaultValue = ""
        dataTable.Columns("rekananbank_rekening").DefaultValue = ""
        dataTable.Columns("rekananbank_accountname").DefaultValue = ""


        Return dataTable
    End Function

    ''' <summary>
    ''' Region master with six columns, all defaulted. region_pic and strukturunit_id default to "0"
    ''' while the names default to non-null text, and region_isdisabled converts 0 to False.
    ''' </summary>
    Public Shared Function CreateTblMstRegion() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("region_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("region_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("region_nameshort", GetType(String)))
        dataTable.Columns.Add(New DataColumn("region_isdisabled", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("region_pic", GetType(String)))
        dataTable.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))

        dataTable.Columns("region_id").DefaultValue = ""
        dataTable.Columns("region_name").DefaultValue = ""
        dataTable.Columns("region_nameshort").DefaultValue = ""
        dataTable.Columns("region_isdisabled").DefaultValue = 0
        dataTable.Columns("region_pic").DefaultValue = "0"
        dataTable.Columns("strukturunit_id").DefaultValue = "0"

        Return dataTable
    End Function

    ''' <summary>
    ''' Project schema whose numeric keys are Integer (Int32), unlike the Long keys of the group and
    ''' program tables. channel_id is String, matching the channel tables. No defaults are set, so
    ''' every column starts as DBNull.
    ''' </summary>
    Public Shared Function CreateTblProject() As DataTable
        Dim DataTable As DataTable = New DataTable
        DataTable.Columns.Clear()
        DataTable.Columns.Add(New DataColumn("project_id", GetType(Integer)))
        DataTable.Columns.Add(New DataColumn("project_name", GetType(String)))
        DataTable.Columns.Add(New DataColumn("projectcategory_id", GetType(Integer)))
        DataTable.Columns.Add(New DataColumn("projecttype_id", GetType(Integer)))
        DataTable.Columns.Add(New DataColumn("channel_id", GetType(String)))
        DataTable = DataTable
        Return DataTable
    End Function

    ''' <summary>
    ''' Project-category schema with no defaults. The disabled flag is a Byte, strukturunit_id is a
    ''' Long although the organisational tables hold that key as String, and budgettype_id is a
    ''' Short. Comparing strukturunit_id with values from those tables therefore requires a type
    ''' conversion.
    ''' </summary>
    Public Shared Function CreateTblPrjCat() As DataTable
        Dim DataTable As DataTable = New DataTable
        DataTable.Columns.Clear()
        DataTable.Columns.Add(New DataColumn("projectcategory_id", GetType(Integer)))
        DataTable.Columns.Add(New DataColumn("projectcategory_name", GetType(String)))
        DataTable.Columns.Add(New DataColumn("projectcategory_isdisabled", GetType(Byte)))
        DataTable.Columns.Add(New DataColumn("strukturunit_id", GetType(Long)))
        ' budgettype_id is typed Short here and in CreateTblPrjType, so the two columns match by
        ' type when rows from the two tables are joined or compared.
        DataTable.Columns.Add(New DataColumn("budgettype_id", GetType(Short)))
        DataTable = DataTable
        Return DataTable
    End Function

    ''' <summary>
    ''' Budget-type schema keyed by a Short budgettype_id, with six Byte columns whose names suggest
    ''' per-type field switches. No defaults are set, so each Byte column is DBNull in a new row
    ''' until assigned.
    ''' </summary>
    Public Shared Function CreateTblPrjType() As DataTable
        Dim DataTable As DataTable = New DataTable
        DataTable.Columns.Clear()
        DataTable.Columns.Add(New DataColumn("budgettype_id", GetType(Short)))
        DataTable.Columns.Add(New DataColumn("budgettype_name", GetType(String)))
        DataTable.Columns.Add(New DataColumn("field_dept", GetType(Byte)))
        DataTable.Columns.Add(New DataColumn("field_programme", GetType(Byte)))
        DataTable.Columns.Add(New DataColumn("field_episode", GetType(Byte)))
        DataTable.Columns.Add(New DataColumn("field_usepackage", GetType(Byte)))
        DataTable.Columns.Add(New DataColumn("field_telecast", GetType(Byte)))
        DataTable.Columns.Add(New DataColumn("field_pilot", GetType(Byte)))
        DataTable = DataTable
        Return DataTable
    End Function

    ''' <summary>
    ''' Asset-group lookup with three String columns, all defaulted to non-null text. Its key name
    ''' is reused by CreateTblMstItemassetsubgroup as the parent reference.
    ''' </summary>
    Public Shared Function CreateTblMstItemassetgroup() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("itemassetgroup_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("itemassetgroup_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("itemassetgroup_descr", GetType(String)))

        dataTable.Columns("itemassetgroup_id").DefaultValue = ""
        dataTable.Columns("itemassetgroup_name").DefaultValue = ""
        dataTable.Columns("itemassetgroup_descr").DefaultValue = ""

        Return dataTable
    End Function

    ''' <summary>
    ''' Asset subgroup that points to its group through itemassetgroup_id. Unlike most parent keys
    ''' in this class, that reference defaults to text with no characters rather than "0".
    ''' </summary>
    Public Shared Function CreateTblMstItemassetsubgroup() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("itemassetsubgroup_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("itemassetsubgroup_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("itemassetsubgroup_descr", GetType(String)))
        dataTable.Columns.Add(New DataColumn("itemassetgroup_id", GetType(String)))

        dataTable.Columns("itemassetsubgroup_id").DefaultValue = ""
        dataTable.Columns("itemassetsubgroup_name").DefaultValue = ""
        dataTable.Columns("itemassetsubgroup_descr").DefaultValue = ""
        dataTable.Columns("itemassetgroup_id").DefaultValue = ""

        Return dataTable
    End Function

    ''' <summary>
    ''' Asset-item master arranged as a tree through itemasset_parent and itemasset_path, with
    ''' itemasset_isgroup marking grouping rows. Every column is defaulted, and the parent defaults
    ''' to text with no characters, whereas strukturunit_parent defaults to "0".
    ''' </summary>
    Public Shared Function CreateTblMstItemasset() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("itemasset_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("itemasset_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("itemasset_satuan", GetType(String)))
        dataTable.Columns.Add(New DataColumn("itemasset_isgroup", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("itemasset_parent", GetType(String)))
        dataTable.Columns.Add(New DataColumn("itemasset_path", GetType(String)))
        dataTable.Columns.Add(New DataColumn("itemasset_out", GetType(String)))
        dataTable.Columns.Add(New DataColumn("itemasset_isdisabled", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("itemassetsubgroup_id", GetType(String)))

        dataTable.Columns("itemasset_id").DefaultValue = ""
        dataTable.Columns("itemasset_name").DefaultValue = ""
        dataTable.Columns("itemasset_satuan").DefaultValue = ""
        ' Both Boolean flags receive the Integer 0, which is converted to False on assignment.
        ' itemassetsubgroup_id then defaults to text with no characters.
        dataTable.Columns("itemasset_isgroup").DefaultValue = 0
        dataTable.Columns("itemasset_parent").DefaultValue = ""
        dataTable.Columns("itemasset_path").DefaultValue = ""
        dataTable.Columns("itemasset_out").DefaultValue = ""
        dataTable.Columns("itemasset_isdisabled").DefaultValue = 0
        dataTable.Columns("itemassetsubgroup_id").DefaultValue = ""

        Return dataTable
    End Function

    ''' <summary>
    ''' Currency master with five columns, all defaulted. currency_defaultrate is Decimal, so its 0
    ''' default becomes 0D, and currency_isdisabled converts 0 to False.
    ''' </summary>
    Public Shared Function CreateTblMstCurrency() As DataTable
        Dim DataTable As DataTable = New DataTable
        DataTable.Columns.Clear()
        DataTable.Columns.Add(New DataColumn("currency_id", GetType(String)))
        DataTable.Columns.Add(New DataColumn("currency_name", GetType(String)))
        DataTable.Columns.Add(New DataColumn("currency_shortname", GetType(String)))
        DataTable.Columns.Add(New DataColumn("currency_isdisabled", GetType(Boolean)))
        DataTable.Columns.Add(New DataColumn("currency_defaultrate", GetType(Decimal)))

        DataTable.Columns("currency_id").DefaultValue = ""
        DataTable.Columns("currency_name").DefaultValue = ""
        DataTable.Columns("currency_shortname").DefaultValue = ""
        DataTable.Columns("currency_isdisabled").DefaultValue = 0
        DataTable.Columns("currency_defaultrate").DefaultValue = 0


        Return DataTable
    End Function

    ''' <summary>
    ''' Inventory-group schema scoped by three leading keys: region, inventory type and inventory
    ''' subtype. Those keys default to "0", while the group's own id defaults to text with no
    ''' characters. It also carries audit stamps, a budget account and a rowid column, and all
    ''' thirteen columns are defaulted.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorygroup() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("region_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorygroup_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorygroup_descr", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorygroup_isdisabled", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("iteminventorygroup_createby", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorygroup_createdate", GetType(DateTime)))
        dataTable.Columns.Add(New DataColumn("iteminventorygroup_modifyby", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorygroup_modifydate", GetType(DateTime)))
        dataTable.Columns.Add(New DataColumn("budgetacc_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rowid", GetType(String)))

        dataTable.Columns("region_id").DefaultValue = "0"
        dataTable.Columns("iteminventorytype_id").DefaultValue = "0"
        dataTable.Columns("iteminventorysubtype_id").DefaultValue = "0"
        dataTable.Columns("iteminventorygroup_id").DefaultValue = ""
        dataTable.Columns("iteminventorygroup_name").DefaultValue = ""
        dataTable.Columns("iteminventorygroup_descr").DefaultValue = ""
        dataTable.Columns("iteminventorygroup_isdisabled").DefaultValue = 0
        dataTable.Columns("iteminventorygroup_createby").DefaultValue = ""
        ' Both audit timestamps take Now once, when the table is built. Every row added later
        ' shares that single creation and modification time until the caller overwrites it.
        dataTable.Columns("iteminventorygroup_createdate").DefaultValue = Now
        dataTable.Columns("iteminventorygroup_modifyby").DefaultValue = ""
        dataTable.Columns("iteminventorygroup_modifydate").DefaultValue = Now
        dataTable.Columns("budgetacc_id").DefaultValue = ""
        dataTable.Columns("rowid").DefaultValue = ""

        Return dataTable
    End Function

    ''' <summary>
    ''' Inventory-subgroup schema with the same three scoping keys as
    ''' CreateTblMstIteminventorygroup, plus the parent group id and a Long line number that
    ''' defaults to 0. It adds three account columns, and all eighteen columns are defaulted.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorysubgroup() As DataTable
        Dim dataTable As DataTable = New DataTable
        dataTable.Columns.Clear()
        dataTable.Columns.Add(New DataColumn("region_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorysubgroup_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorysubgroup_line", GetType(Long)))
        dataTable.Columns.Add(New DataColumn("iteminventorysubgroup_name", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorysubgroup_descr", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorysubgroup_isdisabled", GetType(Boolean)))
        dataTable.Columns.Add(New DataColumn("iteminventorysubgroup_createby", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorysubgroup_createdate", GetType(DateTime)))
        dataTable.Columns.Add(New DataColumn("iteminventorysubgroup_modifyby", GetType(String)))
        dataTable.Columns.Add(New DataColumn("iteminventorysubgroup_modifydate", GetType(DateTime)))
        dataTable.Columns.Add(New DataColumn("budgetacc_id", GetType(String)))
        dataTable.Columns.Add(New DataColumn("acc_id_buy", GetType(String)))
        dataTable.Columns.Add(New DataColumn("acc_id_sale", GetType(String)))
        dataTable.Columns.Add(New DataColumn("acc_id_saledisc", GetType(String)))
        dataTable.Columns.Add(New DataColumn("rowid", GetType(String)))

        dataTable.Columns("region_id").DefaultValue = "0"
        dataTable.Columns("iteminventorytype_id").DefaultValue = "0"
        dataTable.Columns("iteminventorysubtype_id").DefaultValue = "0"
        dataTable.Columns("iteminventorygroup_id").DefaultValue = ""
        dataTable.Columns("iteminventorysubgroup_id").DefaultValue = ""
        dataTable.Columns("iteminventorysubgroup_line").DefaultValue = 0
        dataTable.Columns("iteminventorysubgroup_name").DefaultValue = ""
        dataTable.Columns("iteminventorysubgroup_descr").DefaultValue = ""
        dataTable.Columns("iteminventorysubgroup_isdisabled").DefaultValue = 0
        dataTable.Columns("iteminventorysubgroup_createby").DefaultValue = ""
        ' As in the group table, Now is captured once here. A subgroup row created well after the
        ' table was built still reports the table's build time in both timestamp columns.
        dataTable.Columns("iteminventorysubgroup_createdate").DefaultValue = Now
        dataTable.Columns("iteminventorysubgroup_modifyby").DefaultValue = ""
        dataTable.Columns("iteminventorysubgroup_modifydate").DefaultValue = Now
        dataTable.Columns("budgetacc_id").DefaultValue = ""
        ' The three acc_id columns default to the text "0", while budgetacc_id defaults to text
        ' with no characters. New rows therefore differ in these two kinds of account reference
        ' until the caller assigns both.
        dataTable.Columns("acc_id_buy").DefaultValue = "0"
        dataTable.Columns("acc_id_sale").DefaultValue = "0"
        dataTable.Columns("acc_id_saledisc").DefaultValue = "0"
        dataTable.Columns("rowid").DefaultValue = ""

        Return dataTable
    End Function

End Class
