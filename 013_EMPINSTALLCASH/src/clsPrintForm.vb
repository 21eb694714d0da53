''' <summary>
''' Stands between a host form and the print code: it keeps connection and server settings, the rows
''' or criteria to print, and the form itself in FRMui. The Standard Functions forward each call to
''' FRMui through late binding. Prepare must run before them, since FRMui stays Nothing until then.
''' The constructor builds DSN from clsConfig, and Prepare replaces it with the sender's DSN.
''' PrintDocuments and PreviewDocuments only raise events, so the handlers of Print and PrintPreview
''' do the actual output.
''' </summary>
Public Class clsPrintForm
    '======================================================================
    'purpose             : Classed use for printing in VB 
    '-----------------------------------------------------------end of comment

    Friend DSN, Username, DllServer, SptServer As String
    ''' <summary>
    ''' Set by the rows overload of Prepare; the project overload leaves it Nothing.
    ''' </summary>
    Friend DataRows As DataGridViewSelectedRowCollection
    ''' <summary>
    ''' Typed Object, so every call through it is resolved at run time against whatever form was
    ''' passed to Prepare.
    ''' </summary>
    Friend FRMui As Object
    ''' <summary>The report's criteria, set by Prepare(sender, project_id): the project and its descendants.</summary>
    Friend ID As String
    Public Event Print(ByVal sender As Object)
    Public Event PrintPreview(ByVal sender As Object)

    ''' <summary>
    ''' Each instance copies clsConfig's shared values when it is created, so later changes to
    ''' clsConfig do not reach an existing instance.
    ''' </summary>
    Dim mUserName As String = clsConfig.DeveloperDefaultUserName
    Dim mDLLSERVER As String = clsConfig.DLLSERVER
    Dim mSPTSERVER As String = clsConfig.SPTSERVER
    Dim mDBSERVER As String = clsConfig.DBSERVER
    Dim mDBNAME As String = clsConfig.DBNAME
    Dim mDBUSER As String = clsConfig.DBUSER
    Dim mDBPASSWORD As String = clsConfig.DBPASSWORD
    Dim mBROWSERVERSION As String = clsConfig.BrowserVersion

    ''' <summary>
    ''' Placeholders {0} to {3} take user, password, server and catalog in that order, matching the
    ''' array in the constructor.
    ''' </summary>
    Dim mDSNTemp As String = "User ID={0}; Password={1}; Data Source=""{2}""; Initial Catalog={3}; Tag with column collation when possible=False; Use Procedure for Prepare=1; Auto Translate=True; Persist Security Info=True; Provider=""SQLOLEDB.1""; Use Encryption for Data=False; Packet Size=4096"
    Public Sub New()
        DSN = String.Format(mDSNTemp, New Object() {mDBUSER, mDBPASSWORD, mDBSERVER, mDBNAME})
    End Sub

#Region "Standard Functions"
    Public Function DataFill(ByRef dt As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        Return FRMui.DataFill(dt, procedure, criteria, channel_id)
    End Function

    Public Function DataFillForCombo(ByVal valuemember As String, ByVal displaymember As String, ByRef dt As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        Return FRMui.DataFillForCombo(valuemember, displaymember, dt, procedure, criteria, channel_id)
    End Function

    Public Function ComboFill(ByRef combobox As ComboBox, ByVal valuemember As String, ByVal displaymember As String, ByRef dt As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        Return FRMui.ComboFill(combobox, valuemember, displaymember, dt, procedure, criteria, channel_id)
    End Function

    Public Function ComboLink(ByRef combobox As ComboBox, ByVal valuemember As String, ByVal displaymember As String, ByRef datatable As DataTable, ByVal withOption As Boolean) As Boolean
        Return FRMui.ComboLink(combobox, valuemember, displaymember, datatable, withOption)
    End Function

    Public Function getSetting(ByVal setting_id As String) As String
        Return FRMui.GetSetting(setting_id)
    End Function

    ''' <summary>
    ''' value_if_null for Nothing and DBNull.Value, else value (the print classes' report fields).
    ''' </summary>
    Public Function IsDbNull(ByVal value As Object, ByVal value_if_null As Object) As Object
        ' Nothing and DBNull both yield the fallback, e.g. IsDbNull(DBNull.Value, "") gives ""
        ' while IsDbNull(0, "") gives 0.
        If value Is Nothing OrElse value Is DBNull.Value Then Return value_if_null
        Return value
    End Function

    Public Function CreateDataGridViewColumn(ByVal col As DataGridViewTextBoxColumn, ByVal name As String, ByVal headertext As String, ByVal datapropertyname As String, Optional ByVal width As Integer = 100) As DataGridViewTextBoxColumn
        Return FRMui.CreateDataGridViewColumn(col, name, headertext, datapropertyname, width)
    End Function

    Public Function CreateDataGridViewColumn(ByVal col As DataGridViewComboBoxColumn, ByVal name As String, ByVal headertext As String, ByVal datapropertyname As String, Optional ByVal width As Integer = 100) As DataGridViewComboBoxColumn
        Return FRMui.CreateDataGridViewColumn(col, name, headertext, datapropertyname, width)
    End Function

    Public Function CreateDataGridViewColumn(ByVal col As DataGridViewCheckBoxColumn, ByVal name As String, ByVal headertext As String, ByVal datapropertyname As String, Optional ByVal width As Integer = 100) As DataGridViewCheckBoxColumn
        Return FRMui.CreateDataGridViewColumn(col, name, headertext, datapropertyname, width)
    End Function

    ''' <summary>
    ''' The host's own result is discarded, so this reports True whenever the call does not throw.
    ''' </summary>
    Public Function CreateDataGridViewComboBinding(ByRef objDgv As DataGridView, ByVal columnname As String, ByVal datavalue As String, ByVal datamember As String, ByVal dt As DataTable) As Boolean
        FRMui.CreateDataGridViewComboBinding(objDgv, columnname, datavalue, datamember, dt)
        Return True
    End Function

#End Region

#Region "Functions for printing, need modofication accordingly"

    ''' <summary>
    ''' The sender must expose DSN, Username, SptServer and DllServer, because they are read by name
    ''' at run time.
    ''' </summary>
    Public Overridable Function Prepare(ByVal sender As Object, ByVal rows As DataGridViewSelectedRowCollection) As Boolean
        DSN = sender.DSN
        Username = sender.Username
        DataRows = rows
        FRMui = sender
        ' Read only after FRMui is set, so both server values come from the same form as DSN.
        SptServer = FRMui.SptServer
        DllServer = FRMui.DllServer
    End Function

    Public Overridable Function Prepare(ByVal sender As Object, ByVal project_id As String) As Boolean
        ' Casting Nothing to the collection type makes this call resolve to the rows overload
        ' instead of this string one.
        Prepare(sender, CType(Nothing, DataGridViewSelectedRowCollection))
        ' Doubling quotes keeps the id inside the SQL literal, e.g. project_id a'b gives
        ' project_path LIKE '%a''b%', which matches any path containing that text.
        ID = "project_path LIKE '%" & Replace(project_id, "'", "''") & "%'"
        Return True
    End Function

    Public Overridable Function PrintDocuments() As Boolean
        ' The instance itself is passed, so handlers can read DSN, DataRows and ID from it.
        RaiseEvent Print(Me)
    End Function

    Public Overridable Function PreviewDocuments() As Boolean
        RaiseEvent PrintPreview(Me)
    End Function

    ''' <summary>
    ''' Handles this class's own Print event with an empty body, so any output from PrintDocuments
    ''' comes from other handlers of Print.
    ''' </summary>
    Private Sub clsPrintForm_Print(ByVal sender As Object) Handles Me.Print

    End Sub

#End Region

End Class
