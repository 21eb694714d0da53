<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSelect_ItemInventory
    Inherits dlgBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgSelect_ItemInventory))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.DgvMstItemInventory = New System.Windows.Forms.DataGridView
        Me.cmbFilter = New System.Windows.Forms.ComboBox
        Me.txtFilter = New System.Windows.Forms.TextBox
        Me.btnLoadFilter = New System.Windows.Forms.Button
        Me.chkID = New System.Windows.Forms.CheckBox
        Me.txtAdvFilter = New System.Windows.Forms.TextBox
        Me.chkFilter = New System.Windows.Forms.CheckBox
        Me.lnkQueryBuilder = New System.Windows.Forms.LinkLabel
        Me.lnkClear = New System.Windows.Forms.LinkLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbSubItemType = New System.Windows.Forms.ComboBox
        Me.chkSubItemType = New System.Windows.Forms.CheckBox
        Me.cmbItemSubGroup = New System.Windows.Forms.ComboBox
        Me.chkItemSubGroup = New System.Windows.Forms.CheckBox
        Me.cmbItemGroup = New System.Windows.Forms.ComboBox
        Me.chkItemGroup = New System.Windows.Forms.CheckBox
        Me.cmbItemType = New System.Windows.Forms.ComboBox
        Me.chkItemType = New System.Windows.Forms.CheckBox
        Me.LinkCheckheader = New System.Windows.Forms.LinkLabel
        Me.LinkClearheader = New System.Windows.Forms.LinkLabel
        Me.bnList = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.bntotalPages = New System.Windows.Forms.ToolStripLabel
        Me.bnMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.bnMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.bnSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.bnpage = New System.Windows.Forms.ToolStripTextBox
        Me.lbof = New System.Windows.Forms.ToolStripLabel
        Me.bnSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.bnMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.bnMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.bnSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.bnRefresh = New System.Windows.Forms.ToolStripButton
        Me.bnSeparator3 = New System.Windows.Forms.ToolStripSeparator
        CType(Me.DgvMstItemInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(612, 603)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(534, 603)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'DgvMstItemInventory
        '
        Me.DgvMstItemInventory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstItemInventory.Location = New System.Drawing.Point(12, 178)
        Me.DgvMstItemInventory.Name = "DgvMstItemInventory"
        Me.DgvMstItemInventory.Size = New System.Drawing.Size(675, 419)
        Me.DgvMstItemInventory.TabIndex = 48
        '
        'cmbFilter
        '
        Me.cmbFilter.BackColor = System.Drawing.Color.Gainsboro
        Me.cmbFilter.Enabled = False
        Me.cmbFilter.FormattingEnabled = True
        Me.cmbFilter.Items.AddRange(New Object() {"ID", "Factory Code", "Item Name"})
        Me.cmbFilter.Location = New System.Drawing.Point(122, 10)
        Me.cmbFilter.Name = "cmbFilter"
        Me.cmbFilter.Size = New System.Drawing.Size(121, 21)
        Me.cmbFilter.TabIndex = 49
        '
        'txtFilter
        '
        Me.txtFilter.BackColor = System.Drawing.Color.Gainsboro
        Me.txtFilter.Enabled = False
        Me.txtFilter.Location = New System.Drawing.Point(12, 35)
        Me.txtFilter.Multiline = True
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(324, 82)
        Me.txtFilter.TabIndex = 50
        '
        'btnLoadFilter
        '
        Me.btnLoadFilter.Location = New System.Drawing.Point(264, 14)
        Me.btnLoadFilter.Name = "btnLoadFilter"
        Me.btnLoadFilter.Size = New System.Drawing.Size(75, 92)
        Me.btnLoadFilter.TabIndex = 51
        Me.btnLoadFilter.Text = "Load Filter"
        Me.btnLoadFilter.UseVisualStyleBackColor = True
        '
        'chkID
        '
        Me.chkID.AutoSize = True
        Me.chkID.Location = New System.Drawing.Point(12, 12)
        Me.chkID.Name = "chkID"
        Me.chkID.Size = New System.Drawing.Size(105, 17)
        Me.chkID.TabIndex = 52
        Me.chkID.Text = "ID/Factory Code"
        Me.chkID.UseVisualStyleBackColor = True
        '
        'txtAdvFilter
        '
        Me.txtAdvFilter.BackColor = System.Drawing.Color.Gainsboro
        Me.txtAdvFilter.Enabled = False
        Me.txtAdvFilter.Location = New System.Drawing.Point(88, 123)
        Me.txtAdvFilter.Name = "txtAdvFilter"
        Me.txtAdvFilter.Size = New System.Drawing.Size(248, 20)
        Me.txtAdvFilter.TabIndex = 53
        '
        'chkFilter
        '
        Me.chkFilter.AutoSize = True
        Me.chkFilter.Location = New System.Drawing.Point(12, 126)
        Me.chkFilter.Name = "chkFilter"
        Me.chkFilter.Size = New System.Drawing.Size(70, 17)
        Me.chkFilter.TabIndex = 54
        Me.chkFilter.Text = "Adv.Filter"
        Me.chkFilter.UseVisualStyleBackColor = True
        '
        'lnkQueryBuilder
        '
        Me.lnkQueryBuilder.AutoSize = True
        Me.lnkQueryBuilder.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkQueryBuilder.Location = New System.Drawing.Point(266, 146)
        Me.lnkQueryBuilder.Name = "lnkQueryBuilder"
        Me.lnkQueryBuilder.Size = New System.Drawing.Size(70, 13)
        Me.lnkQueryBuilder.TabIndex = 56
        Me.lnkQueryBuilder.TabStop = True
        Me.lnkQueryBuilder.Text = "Query Builder"
        '
        'lnkClear
        '
        Me.lnkClear.AutoSize = True
        Me.lnkClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkClear.Location = New System.Drawing.Point(229, 146)
        Me.lnkClear.Name = "lnkClear"
        Me.lnkClear.Size = New System.Drawing.Size(31, 13)
        Me.lnkClear.TabIndex = 55
        Me.lnkClear.TabStop = True
        Me.lnkClear.Text = "Clear"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbSubItemType)
        Me.GroupBox1.Controls.Add(Me.chkSubItemType)
        Me.GroupBox1.Controls.Add(Me.cmbItemSubGroup)
        Me.GroupBox1.Controls.Add(Me.chkItemSubGroup)
        Me.GroupBox1.Controls.Add(Me.cmbItemGroup)
        Me.GroupBox1.Controls.Add(Me.chkItemGroup)
        Me.GroupBox1.Controls.Add(Me.cmbItemType)
        Me.GroupBox1.Controls.Add(Me.chkItemType)
        Me.GroupBox1.Controls.Add(Me.btnLoadFilter)
        Me.GroupBox1.Location = New System.Drawing.Point(342, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(345, 117)
        Me.GroupBox1.TabIndex = 57
        Me.GroupBox1.TabStop = False
        '
        'cmbSubItemType
        '
        Me.cmbSubItemType.BackColor = System.Drawing.Color.Gainsboro
        Me.cmbSubItemType.Enabled = False
        Me.cmbSubItemType.FormattingEnabled = True
        Me.cmbSubItemType.Location = New System.Drawing.Point(80, 39)
        Me.cmbSubItemType.Name = "cmbSubItemType"
        Me.cmbSubItemType.Size = New System.Drawing.Size(178, 21)
        Me.cmbSubItemType.TabIndex = 60
        '
        'chkSubItemType
        '
        Me.chkSubItemType.AutoSize = True
        Me.chkSubItemType.Enabled = False
        Me.chkSubItemType.Location = New System.Drawing.Point(6, 43)
        Me.chkSubItemType.Name = "chkSubItemType"
        Me.chkSubItemType.Size = New System.Drawing.Size(72, 17)
        Me.chkSubItemType.TabIndex = 59
        Me.chkSubItemType.Text = "Sub Type"
        Me.chkSubItemType.UseVisualStyleBackColor = True
        '
        'cmbItemSubGroup
        '
        Me.cmbItemSubGroup.BackColor = System.Drawing.Color.Gainsboro
        Me.cmbItemSubGroup.Enabled = False
        Me.cmbItemSubGroup.FormattingEnabled = True
        Me.cmbItemSubGroup.Location = New System.Drawing.Point(80, 85)
        Me.cmbItemSubGroup.Name = "cmbItemSubGroup"
        Me.cmbItemSubGroup.Size = New System.Drawing.Size(178, 21)
        Me.cmbItemSubGroup.TabIndex = 58
        '
        'chkItemSubGroup
        '
        Me.chkItemSubGroup.AutoSize = True
        Me.chkItemSubGroup.Location = New System.Drawing.Point(6, 89)
        Me.chkItemSubGroup.Name = "chkItemSubGroup"
        Me.chkItemSubGroup.Size = New System.Drawing.Size(77, 17)
        Me.chkItemSubGroup.TabIndex = 57
        Me.chkItemSubGroup.Text = "Sub Group"
        Me.chkItemSubGroup.UseVisualStyleBackColor = True
        '
        'cmbItemGroup
        '
        Me.cmbItemGroup.BackColor = System.Drawing.Color.Gainsboro
        Me.cmbItemGroup.Enabled = False
        Me.cmbItemGroup.FormattingEnabled = True
        Me.cmbItemGroup.Location = New System.Drawing.Point(80, 62)
        Me.cmbItemGroup.Name = "cmbItemGroup"
        Me.cmbItemGroup.Size = New System.Drawing.Size(178, 21)
        Me.cmbItemGroup.TabIndex = 56
        '
        'chkItemGroup
        '
        Me.chkItemGroup.AutoSize = True
        Me.chkItemGroup.Location = New System.Drawing.Point(6, 66)
        Me.chkItemGroup.Name = "chkItemGroup"
        Me.chkItemGroup.Size = New System.Drawing.Size(55, 17)
        Me.chkItemGroup.TabIndex = 55
        Me.chkItemGroup.Text = "Group"
        Me.chkItemGroup.UseVisualStyleBackColor = True
        '
        'cmbItemType
        '
        Me.cmbItemType.BackColor = System.Drawing.Color.Gainsboro
        Me.cmbItemType.Enabled = False
        Me.cmbItemType.FormattingEnabled = True
        Me.cmbItemType.Location = New System.Drawing.Point(80, 16)
        Me.cmbItemType.Name = "cmbItemType"
        Me.cmbItemType.Size = New System.Drawing.Size(178, 21)
        Me.cmbItemType.TabIndex = 54
        '
        'chkItemType
        '
        Me.chkItemType.AutoSize = True
        Me.chkItemType.Enabled = False
        Me.chkItemType.Location = New System.Drawing.Point(6, 20)
        Me.chkItemType.Name = "chkItemType"
        Me.chkItemType.Size = New System.Drawing.Size(50, 17)
        Me.chkItemType.TabIndex = 53
        Me.chkItemType.Text = "Type"
        Me.chkItemType.UseVisualStyleBackColor = True
        '
        'LinkCheckheader
        '
        Me.LinkCheckheader.AutoSize = True
        Me.LinkCheckheader.Location = New System.Drawing.Point(10, 159)
        Me.LinkCheckheader.Name = "LinkCheckheader"
        Me.LinkCheckheader.Size = New System.Drawing.Size(52, 13)
        Me.LinkCheckheader.TabIndex = 60
        Me.LinkCheckheader.TabStop = True
        Me.LinkCheckheader.Text = "Check All"
        '
        'LinkClearheader
        '
        Me.LinkClearheader.AutoSize = True
        Me.LinkClearheader.Location = New System.Drawing.Point(76, 159)
        Me.LinkClearheader.Name = "LinkClearheader"
        Me.LinkClearheader.Size = New System.Drawing.Size(77, 13)
        Me.LinkClearheader.TabIndex = 59
        Me.LinkClearheader.TabStop = True
        Me.LinkClearheader.Text = "Clear Checked"
        '
        'bnList
        '
        Me.bnList.AddNewItem = Nothing
        Me.bnList.CountItem = Me.bntotalPages
        Me.bnList.CountItemFormat = "1"
        Me.bnList.DeleteItem = Nothing
        Me.bnList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bnList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bnMoveFirstItem, Me.bnMovePreviousItem, Me.bnSeparator, Me.bnpage, Me.lbof, Me.bntotalPages, Me.bnSeparator1, Me.bnMoveNextItem, Me.bnMoveLastItem, Me.bnSeparator2, Me.bnRefresh, Me.bnSeparator3})
        Me.bnList.Location = New System.Drawing.Point(0, 603)
        Me.bnList.MoveFirstItem = Me.bnMoveFirstItem
        Me.bnList.MoveLastItem = Me.bnMoveLastItem
        Me.bnList.MoveNextItem = Me.bnMoveNextItem
        Me.bnList.MovePreviousItem = Me.bnMovePreviousItem
        Me.bnList.Name = "bnList"
        Me.bnList.PositionItem = Me.bnpage
        Me.bnList.Size = New System.Drawing.Size(697, 25)
        Me.bnList.TabIndex = 61
        Me.bnList.Text = "BindingNavigator1"
        Me.bnList.Visible = False
        '
        'bntotalPages
        '
        Me.bntotalPages.Name = "bntotalPages"
        Me.bntotalPages.Size = New System.Drawing.Size(13, 22)
        Me.bntotalPages.Text = "1"
        Me.bntotalPages.ToolTipText = "Total number of Pages"
        '
        'bnMoveFirstItem
        '
        Me.bnMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bnMoveFirstItem.Image = CType(resources.GetObject("bnMoveFirstItem.Image"), System.Drawing.Image)
        Me.bnMoveFirstItem.Name = "bnMoveFirstItem"
        Me.bnMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.bnMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.bnMoveFirstItem.Text = "Move first"
        '
        'bnMovePreviousItem
        '
        Me.bnMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bnMovePreviousItem.Image = CType(resources.GetObject("bnMovePreviousItem.Image"), System.Drawing.Image)
        Me.bnMovePreviousItem.Name = "bnMovePreviousItem"
        Me.bnMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.bnMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.bnMovePreviousItem.Text = "Move previous"
        '
        'bnSeparator
        '
        Me.bnSeparator.Name = "bnSeparator"
        Me.bnSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'bnpage
        '
        Me.bnpage.AccessibleName = "Position"
        Me.bnpage.AutoSize = False
        Me.bnpage.MaxLength = 5
        Me.bnpage.Name = "bnpage"
        Me.bnpage.Size = New System.Drawing.Size(50, 21)
        Me.bnpage.Text = "0"
        Me.bnpage.ToolTipText = "Current Page"
        '
        'lbof
        '
        Me.lbof.Name = "lbof"
        Me.lbof.Size = New System.Drawing.Size(17, 22)
        Me.lbof.Text = "of"
        '
        'bnSeparator1
        '
        Me.bnSeparator1.Name = "bnSeparator1"
        Me.bnSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'bnMoveNextItem
        '
        Me.bnMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bnMoveNextItem.Image = CType(resources.GetObject("bnMoveNextItem.Image"), System.Drawing.Image)
        Me.bnMoveNextItem.Name = "bnMoveNextItem"
        Me.bnMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.bnMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.bnMoveNextItem.Text = "Move next"
        '
        'bnMoveLastItem
        '
        Me.bnMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bnMoveLastItem.Image = CType(resources.GetObject("bnMoveLastItem.Image"), System.Drawing.Image)
        Me.bnMoveLastItem.Name = "bnMoveLastItem"
        Me.bnMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.bnMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.bnMoveLastItem.Text = "Move last"
        '
        'bnSeparator2
        '
        Me.bnSeparator2.Name = "bnSeparator2"
        Me.bnSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'bnRefresh
        '
        Me.bnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bnRefresh.Enabled = False
        Me.bnRefresh.Image = CType(resources.GetObject("bnRefresh.Image"), System.Drawing.Image)
        Me.bnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bnRefresh.Name = "bnRefresh"
        Me.bnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.bnRefresh.Text = "Refresh"
        '
        'bnSeparator3
        '
        Me.bnSeparator3.Name = "bnSeparator3"
        Me.bnSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'dlgSelect_ItemInventory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(697, 628)
        Me.Controls.Add(Me.LinkCheckheader)
        Me.Controls.Add(Me.LinkClearheader)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lnkQueryBuilder)
        Me.Controls.Add(Me.lnkClear)
        Me.Controls.Add(Me.chkFilter)
        Me.Controls.Add(Me.txtAdvFilter)
        Me.Controls.Add(Me.chkID)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.cmbFilter)
        Me.Controls.Add(Me.DgvMstItemInventory)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.bnList)
        Me.Name = "dlgSelect_ItemInventory"
        Me.Text = "Master Item Inventory"
        CType(Me.DgvMstItemInventory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnList.ResumeLayout(False)
        Me.bnList.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents DgvMstItemInventory As System.Windows.Forms.DataGridView
    Friend WithEvents cmbFilter As System.Windows.Forms.ComboBox
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents btnLoadFilter As System.Windows.Forms.Button
    Friend WithEvents chkID As System.Windows.Forms.CheckBox
    Friend WithEvents txtAdvFilter As System.Windows.Forms.TextBox
    Friend WithEvents chkFilter As System.Windows.Forms.CheckBox
    Friend WithEvents lnkQueryBuilder As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkClear As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbItemType As System.Windows.Forms.ComboBox
    Friend WithEvents chkItemType As System.Windows.Forms.CheckBox
    Friend WithEvents cmbItemSubGroup As System.Windows.Forms.ComboBox
    Friend WithEvents chkItemSubGroup As System.Windows.Forms.CheckBox
    Friend WithEvents cmbItemGroup As System.Windows.Forms.ComboBox
    Friend WithEvents chkItemGroup As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSubItemType As System.Windows.Forms.ComboBox
    Friend WithEvents chkSubItemType As System.Windows.Forms.CheckBox
    Friend WithEvents LinkCheckheader As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkClearheader As System.Windows.Forms.LinkLabel
    Friend WithEvents bnList As System.Windows.Forms.BindingNavigator
    Friend WithEvents bntotalPages As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnpage As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lbof As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnSeparator3 As System.Windows.Forms.ToolStripSeparator
End Class
