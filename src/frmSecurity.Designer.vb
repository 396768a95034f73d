<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecurity
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSecurity))
        Me.grdAuth = New System.Windows.Forms.DataGridView()
        Me.UserID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObjectName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObjectDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RoleName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnAddAll = New System.Windows.Forms.Button()
        Me.btnRefreshData = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.lstRoleUsers = New System.Windows.Forms.ListBox()
        Me.btnRoleUserDel = New System.Windows.Forms.Button()
        Me.btnRoleUserAdd = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnDelTCode = New System.Windows.Forms.Button()
        Me.btnDeleteRole = New System.Windows.Forms.Button()
        Me.btnNewRoleTCode = New System.Windows.Forms.Button()
        Me.btnNewRole = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grdTCodes = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lstRolesALL = New System.Windows.Forms.ListBox()
        Me.tabUserRoles = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnDelRole = New System.Windows.Forms.Button()
        Me.btnAddRole = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lstUserRoles = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lstRoles = New System.Windows.Forms.ListBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.tabUserTCodes = New System.Windows.Forms.TabPage()
        Me.gpbUser = New System.Windows.Forms.GroupBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblPswd = New System.Windows.Forms.Label()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.txtUserID = New System.Windows.Forms.ComboBox()
        Me.chkAdmin = New System.Windows.Forms.CheckBox()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnRef = New System.Windows.Forms.Button()
        Me.chkOnline = New System.Windows.Forms.CheckBox()
        Me.txtInvalidLogins = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkLocked = New System.Windows.Forms.CheckBox()
        Me.chkDisabled = New System.Windows.Forms.CheckBox()
        Me.chkPasswordExpired = New System.Windows.Forms.CheckBox()
        Me.txtLastLogon = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabRoles = New System.Windows.Forms.TabPage()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grdAuth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdTCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabUserRoles.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabUserTCodes.SuspendLayout()
        Me.gpbUser.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabRoles.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdAuth
        '
        Me.grdAuth.AllowUserToAddRows = False
        Me.grdAuth.AllowUserToDeleteRows = False
        Me.grdAuth.AllowUserToOrderColumns = True
        Me.grdAuth.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuth.ColumnHeadersHeight = 34
        Me.grdAuth.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UserID, Me.Category, Me.ObjectName, Me.ObjectDesc, Me.RoleName})
        Me.grdAuth.Location = New System.Drawing.Point(21, 23)
        Me.grdAuth.Name = "grdAuth"
        Me.grdAuth.RowHeadersWidth = 20
        Me.grdAuth.Size = New System.Drawing.Size(753, 231)
        Me.grdAuth.TabIndex = 29
        '
        'UserID
        '
        Me.UserID.DataPropertyName = "UserID"
        Me.UserID.HeaderText = "User ID"
        Me.UserID.Name = "UserID"
        Me.UserID.ReadOnly = True
        '
        'Category
        '
        Me.Category.DataPropertyName = "Category"
        Me.Category.HeaderText = "Category"
        Me.Category.Name = "Category"
        Me.Category.ReadOnly = True
        Me.Category.Width = 150
        '
        'ObjectName
        '
        Me.ObjectName.DataPropertyName = "ObjectName"
        Me.ObjectName.HeaderText = "T-Code"
        Me.ObjectName.Name = "ObjectName"
        Me.ObjectName.ReadOnly = True
        '
        'ObjectDesc
        '
        Me.ObjectDesc.DataPropertyName = "ObjectDesc"
        Me.ObjectDesc.HeaderText = "T-Code Description"
        Me.ObjectDesc.Name = "ObjectDesc"
        Me.ObjectDesc.ReadOnly = True
        Me.ObjectDesc.Width = 250
        '
        'RoleName
        '
        Me.RoleName.DataPropertyName = "RoleName"
        Me.RoleName.HeaderText = "RoleName"
        Me.RoleName.Name = "RoleName"
        Me.RoleName.ReadOnly = True
        Me.RoleName.Width = 318
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnAddAll)
        Me.GroupBox2.Controls.Add(Me.btnRefreshData)
        Me.GroupBox2.Controls.Add(Me.btnCopy)
        Me.GroupBox2.Controls.Add(Me.lstRoleUsers)
        Me.GroupBox2.Controls.Add(Me.btnRoleUserDel)
        Me.GroupBox2.Controls.Add(Me.btnRoleUserAdd)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.btnDelTCode)
        Me.GroupBox2.Controls.Add(Me.btnDeleteRole)
        Me.GroupBox2.Controls.Add(Me.btnNewRoleTCode)
        Me.GroupBox2.Controls.Add(Me.btnNewRole)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.grdTCodes)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.lstRolesALL)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 17)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(764, 245)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Roles Add/Delete/Modify"
        '
        'btnAddAll
        '
        Me.btnAddAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddAll.Location = New System.Drawing.Point(529, 207)
        Me.btnAddAll.Name = "btnAddAll"
        Me.btnAddAll.Size = New System.Drawing.Size(46, 23)
        Me.btnAddAll.TabIndex = 17
        Me.btnAddAll.Text = "ALL"
        Me.btnAddAll.UseVisualStyleBackColor = True
        '
        'btnRefreshData
        '
        Me.btnRefreshData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefreshData.Location = New System.Drawing.Point(658, 207)
        Me.btnRefreshData.Name = "btnRefreshData"
        Me.btnRefreshData.Size = New System.Drawing.Size(86, 23)
        Me.btnRefreshData.TabIndex = 16
        Me.btnRefreshData.Text = "Refresh Data"
        Me.btnRefreshData.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCopy.Location = New System.Drawing.Point(366, 207)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(39, 23)
        Me.btnCopy.TabIndex = 15
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'lstRoleUsers
        '
        Me.lstRoleUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstRoleUsers.FormattingEnabled = True
        Me.lstRoleUsers.Location = New System.Drawing.Point(277, 49)
        Me.lstRoleUsers.Name = "lstRoleUsers"
        Me.lstRoleUsers.Size = New System.Drawing.Size(150, 147)
        Me.lstRoleUsers.TabIndex = 14
        '
        'btnRoleUserDel
        '
        Me.btnRoleUserDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRoleUserDel.Location = New System.Drawing.Point(311, 207)
        Me.btnRoleUserDel.Name = "btnRoleUserDel"
        Me.btnRoleUserDel.Size = New System.Drawing.Size(55, 23)
        Me.btnRoleUserDel.TabIndex = 13
        Me.btnRoleUserDel.Text = "Remove"
        Me.btnRoleUserDel.UseVisualStyleBackColor = True
        '
        'btnRoleUserAdd
        '
        Me.btnRoleUserAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRoleUserAdd.Location = New System.Drawing.Point(277, 207)
        Me.btnRoleUserAdd.Name = "btnRoleUserAdd"
        Me.btnRoleUserAdd.Size = New System.Drawing.Size(34, 23)
        Me.btnRoleUserAdd.TabIndex = 12
        Me.btnRoleUserAdd.Text = "Add"
        Me.btnRoleUserAdd.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(277, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Users"
        '
        'btnDelTCode
        '
        Me.btnDelTCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelTCode.Location = New System.Drawing.Point(477, 207)
        Me.btnDelTCode.Name = "btnDelTCode"
        Me.btnDelTCode.Size = New System.Drawing.Size(46, 23)
        Me.btnDelTCode.TabIndex = 7
        Me.btnDelTCode.Text = "Delete"
        Me.btnDelTCode.UseVisualStyleBackColor = True
        '
        'btnDeleteRole
        '
        Me.btnDeleteRole.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteRole.Location = New System.Drawing.Point(73, 207)
        Me.btnDeleteRole.Name = "btnDeleteRole"
        Me.btnDeleteRole.Size = New System.Drawing.Size(49, 23)
        Me.btnDeleteRole.TabIndex = 6
        Me.btnDeleteRole.Text = "Delete"
        Me.btnDeleteRole.UseVisualStyleBackColor = True
        '
        'btnNewRoleTCode
        '
        Me.btnNewRoleTCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewRoleTCode.Location = New System.Drawing.Point(433, 207)
        Me.btnNewRoleTCode.Name = "btnNewRoleTCode"
        Me.btnNewRoleTCode.Size = New System.Drawing.Size(38, 23)
        Me.btnNewRoleTCode.TabIndex = 5
        Me.btnNewRoleTCode.Text = "New"
        Me.btnNewRoleTCode.UseVisualStyleBackColor = True
        '
        'btnNewRole
        '
        Me.btnNewRole.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewRole.Location = New System.Drawing.Point(28, 207)
        Me.btnNewRole.Name = "btnNewRole"
        Me.btnNewRole.Size = New System.Drawing.Size(45, 23)
        Me.btnNewRole.TabIndex = 2
        Me.btnNewRole.Text = "New"
        Me.btnNewRole.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(432, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Role Transactions"
        '
        'grdTCodes
        '
        Me.grdTCodes.AllowUserToAddRows = False
        Me.grdTCodes.AllowUserToDeleteRows = False
        Me.grdTCodes.AllowUserToOrderColumns = True
        Me.grdTCodes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTCodes.ColumnHeadersHeight = 34
        Me.grdTCodes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.grdTCodes.Location = New System.Drawing.Point(433, 49)
        Me.grdTCodes.Name = "grdTCodes"
        Me.grdTCodes.RowHeadersWidth = 20
        Me.grdTCodes.Size = New System.Drawing.Size(311, 147)
        Me.grdTCodes.TabIndex = 4
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "ObjectName"
        Me.DataGridViewTextBoxColumn3.HeaderText = "T-Code"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "ObjectDesc"
        Me.DataGridViewTextBoxColumn4.HeaderText = "T-Code Description"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(28, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Available"
        '
        'lstRolesALL
        '
        Me.lstRolesALL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstRolesALL.FormattingEnabled = True
        Me.lstRolesALL.Location = New System.Drawing.Point(28, 49)
        Me.lstRolesALL.Name = "lstRolesALL"
        Me.lstRolesALL.Size = New System.Drawing.Size(243, 147)
        Me.lstRolesALL.TabIndex = 1
        '
        'tabUserRoles
        '
        Me.tabUserRoles.Controls.Add(Me.GroupBox1)
        Me.tabUserRoles.Location = New System.Drawing.Point(4, 22)
        Me.tabUserRoles.Name = "tabUserRoles"
        Me.tabUserRoles.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUserRoles.Size = New System.Drawing.Size(796, 280)
        Me.tabUserRoles.TabIndex = 0
        Me.tabUserRoles.Text = "User Roles"
        Me.tabUserRoles.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnDelRole)
        Me.GroupBox1.Controls.Add(Me.btnAddRole)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lstUserRoles)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lstRoles)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(764, 245)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Users Roles Add/Delete"
        '
        'btnDelRole
        '
        Me.btnDelRole.Location = New System.Drawing.Point(317, 128)
        Me.btnDelRole.Name = "btnDelRole"
        Me.btnDelRole.Size = New System.Drawing.Size(30, 24)
        Me.btnDelRole.TabIndex = 1
        Me.btnDelRole.Text = "<--"
        Me.btnDelRole.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelRole.UseVisualStyleBackColor = True
        '
        'btnAddRole
        '
        Me.btnAddRole.Location = New System.Drawing.Point(317, 98)
        Me.btnAddRole.Name = "btnAddRole"
        Me.btnAddRole.Size = New System.Drawing.Size(30, 24)
        Me.btnAddRole.TabIndex = 0
        Me.btnAddRole.Text = "-->"
        Me.btnAddRole.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddRole.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(353, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "User Roles"
        '
        'lstUserRoles
        '
        Me.lstUserRoles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstUserRoles.FormattingEnabled = True
        Me.lstUserRoles.Location = New System.Drawing.Point(353, 61)
        Me.lstUserRoles.Name = "lstUserRoles"
        Me.lstUserRoles.Size = New System.Drawing.Size(324, 147)
        Me.lstUserRoles.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Available"
        '
        'lstRoles
        '
        Me.lstRoles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstRoles.FormattingEnabled = True
        Me.lstRoles.Location = New System.Drawing.Point(27, 61)
        Me.lstRoles.Name = "lstRoles"
        Me.lstRoles.Size = New System.Drawing.Size(284, 147)
        Me.lstRoles.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "UserID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "User ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Category"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Category"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "ObjectName"
        Me.DataGridViewTextBoxColumn5.HeaderText = "T-Code"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "ObjectDesc"
        Me.DataGridViewTextBoxColumn6.HeaderText = "T-Code Description"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "ObjectAccess"
        Me.DataGridViewCheckBoxColumn1.FalseValue = "0"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Access"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.TrueValue = "1"
        '
        'tabUserTCodes
        '
        Me.tabUserTCodes.Controls.Add(Me.grdAuth)
        Me.tabUserTCodes.Location = New System.Drawing.Point(4, 22)
        Me.tabUserTCodes.Name = "tabUserTCodes"
        Me.tabUserTCodes.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUserTCodes.Size = New System.Drawing.Size(796, 280)
        Me.tabUserTCodes.TabIndex = 2
        Me.tabUserTCodes.Text = "User Tranactions"
        Me.tabUserTCodes.UseVisualStyleBackColor = True
        '
        'gpbUser
        '
        Me.gpbUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpbUser.Controls.Add(Me.txtPassword)
        Me.gpbUser.Controls.Add(Me.lblPswd)
        Me.gpbUser.Controls.Add(Me.btnNew)
        Me.gpbUser.Controls.Add(Me.txtUserID)
        Me.gpbUser.Controls.Add(Me.chkAdmin)
        Me.gpbUser.Controls.Add(Me.btnDel)
        Me.gpbUser.Controls.Add(Me.btnSave)
        Me.gpbUser.Controls.Add(Me.btnRef)
        Me.gpbUser.Controls.Add(Me.chkOnline)
        Me.gpbUser.Controls.Add(Me.txtInvalidLogins)
        Me.gpbUser.Controls.Add(Me.Label4)
        Me.gpbUser.Controls.Add(Me.chkLocked)
        Me.gpbUser.Controls.Add(Me.chkDisabled)
        Me.gpbUser.Controls.Add(Me.chkPasswordExpired)
        Me.gpbUser.Controls.Add(Me.txtLastLogon)
        Me.gpbUser.Controls.Add(Me.Label3)
        Me.gpbUser.Controls.Add(Me.txtUserName)
        Me.gpbUser.Controls.Add(Me.Label2)
        Me.gpbUser.Controls.Add(Me.Label1)
        Me.gpbUser.Location = New System.Drawing.Point(12, 12)
        Me.gpbUser.Name = "gpbUser"
        Me.gpbUser.Size = New System.Drawing.Size(803, 138)
        Me.gpbUser.TabIndex = 2
        Me.gpbUser.TabStop = False
        Me.gpbUser.Text = "Application User"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(102, 74)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(189, 20)
        Me.txtPassword.TabIndex = 5
        '
        'lblPswd
        '
        Me.lblPswd.AutoSize = True
        Me.lblPswd.Location = New System.Drawing.Point(18, 77)
        Me.lblPswd.Name = "lblPswd"
        Me.lblPswd.Size = New System.Drawing.Size(53, 13)
        Me.lblPswd.TabIndex = 4
        Me.lblPswd.Text = "Password"
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(732, 49)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(59, 23)
        Me.btnNew.TabIndex = 16
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'txtUserID
        '
        Me.txtUserID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtUserID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtUserID.FormattingEnabled = True
        Me.txtUserID.Location = New System.Drawing.Point(102, 21)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(136, 21)
        Me.txtUserID.TabIndex = 1
        '
        'chkAdmin
        '
        Me.chkAdmin.AutoSize = True
        Me.chkAdmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdmin.ForeColor = System.Drawing.Color.DarkRed
        Me.chkAdmin.Location = New System.Drawing.Point(311, 23)
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.Size = New System.Drawing.Size(99, 17)
        Me.chkAdmin.TabIndex = 8
        Me.chkAdmin.Text = "Administrator"
        Me.chkAdmin.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.Location = New System.Drawing.Point(732, 101)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(59, 23)
        Me.btnDel.TabIndex = 18
        Me.btnDel.Text = "Delete"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Enabled = False
        Me.btnSave.Location = New System.Drawing.Point(732, 75)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(59, 23)
        Me.btnSave.TabIndex = 17
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnRef
        '
        Me.btnRef.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRef.Location = New System.Drawing.Point(732, 23)
        Me.btnRef.Name = "btnRef"
        Me.btnRef.Size = New System.Drawing.Size(59, 23)
        Me.btnRef.TabIndex = 15
        Me.btnRef.Text = "Refresh"
        Me.btnRef.UseVisualStyleBackColor = True
        '
        'chkOnline
        '
        Me.chkOnline.AutoSize = True
        Me.chkOnline.Enabled = False
        Me.chkOnline.Location = New System.Drawing.Point(311, 50)
        Me.chkOnline.Name = "chkOnline"
        Me.chkOnline.Size = New System.Drawing.Size(91, 17)
        Me.chkOnline.TabIndex = 9
        Me.chkOnline.Text = "User is Online"
        Me.chkOnline.UseVisualStyleBackColor = True
        '
        'txtInvalidLogins
        '
        Me.txtInvalidLogins.Location = New System.Drawing.Point(578, 21)
        Me.txtInvalidLogins.Name = "txtInvalidLogins"
        Me.txtInvalidLogins.ReadOnly = True
        Me.txtInvalidLogins.Size = New System.Drawing.Size(56, 20)
        Me.txtInvalidLogins.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(457, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Invalid Logon Attempts"
        '
        'chkLocked
        '
        Me.chkLocked.AutoSize = True
        Me.chkLocked.Location = New System.Drawing.Point(460, 51)
        Me.chkLocked.Name = "chkLocked"
        Me.chkLocked.Size = New System.Drawing.Size(87, 17)
        Me.chkLocked.TabIndex = 13
        Me.chkLocked.Text = "User Locked"
        Me.chkLocked.UseVisualStyleBackColor = True
        '
        'chkDisabled
        '
        Me.chkDisabled.AutoSize = True
        Me.chkDisabled.Location = New System.Drawing.Point(311, 103)
        Me.chkDisabled.Name = "chkDisabled"
        Me.chkDisabled.Size = New System.Drawing.Size(92, 17)
        Me.chkDisabled.TabIndex = 11
        Me.chkDisabled.Text = "User Disabled"
        Me.chkDisabled.UseVisualStyleBackColor = True
        '
        'chkPasswordExpired
        '
        Me.chkPasswordExpired.AutoSize = True
        Me.chkPasswordExpired.Location = New System.Drawing.Point(311, 76)
        Me.chkPasswordExpired.Name = "chkPasswordExpired"
        Me.chkPasswordExpired.Size = New System.Drawing.Size(110, 17)
        Me.chkPasswordExpired.TabIndex = 10
        Me.chkPasswordExpired.Text = "Password Expired"
        Me.chkPasswordExpired.UseVisualStyleBackColor = True
        '
        'txtLastLogon
        '
        Me.txtLastLogon.Location = New System.Drawing.Point(102, 100)
        Me.txtLastLogon.Name = "txtLastLogon"
        Me.txtLastLogon.ReadOnly = True
        Me.txtLastLogon.Size = New System.Drawing.Size(189, 20)
        Me.txtLastLogon.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Last Logon"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(102, 48)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(189, 20)
        Me.txtUserName.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "User Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User ID"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tabUserRoles)
        Me.TabControl1.Controls.Add(Me.tabUserTCodes)
        Me.TabControl1.Controls.Add(Me.tabRoles)
        Me.TabControl1.Location = New System.Drawing.Point(12, 168)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(804, 306)
        Me.TabControl1.TabIndex = 3
        '
        'tabRoles
        '
        Me.tabRoles.Controls.Add(Me.GroupBox2)
        Me.tabRoles.Location = New System.Drawing.Point(4, 22)
        Me.tabRoles.Name = "tabRoles"
        Me.tabRoles.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRoles.Size = New System.Drawing.Size(796, 280)
        Me.tabRoles.TabIndex = 1
        Me.tabRoles.Text = "Roles Maintenance"
        Me.tabRoles.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "ObjectDesc"
        Me.DataGridViewTextBoxColumn7.HeaderText = "T-Code Description"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'frmSecurity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(827, 486)
        Me.Controls.Add(Me.gpbUser)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSecurity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Application Security"
        CType(Me.grdAuth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.grdTCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabUserRoles.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tabUserTCodes.ResumeLayout(False)
        Me.gpbUser.ResumeLayout(False)
        Me.gpbUser.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabRoles.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdAuth As System.Windows.Forms.DataGridView
    Friend WithEvents UserID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjectName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObjectDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RoleName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefreshData As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents lstRoleUsers As System.Windows.Forms.ListBox
    Friend WithEvents btnRoleUserDel As System.Windows.Forms.Button
    Friend WithEvents btnRoleUserAdd As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnDelTCode As System.Windows.Forms.Button
    Friend WithEvents btnDeleteRole As System.Windows.Forms.Button
    Friend WithEvents btnNewRoleTCode As System.Windows.Forms.Button
    Friend WithEvents btnNewRole As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grdTCodes As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lstRolesALL As System.Windows.Forms.ListBox
    Friend WithEvents tabUserRoles As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelRole As System.Windows.Forms.Button
    Friend WithEvents btnAddRole As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lstUserRoles As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lstRoles As System.Windows.Forms.ListBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tabUserTCodes As System.Windows.Forms.TabPage
    Friend WithEvents gpbUser As System.Windows.Forms.GroupBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblPswd As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents txtUserID As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnRef As System.Windows.Forms.Button
    Friend WithEvents chkOnline As System.Windows.Forms.CheckBox
    Friend WithEvents txtInvalidLogins As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkLocked As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisabled As System.Windows.Forms.CheckBox
    Friend WithEvents chkPasswordExpired As System.Windows.Forms.CheckBox
    Friend WithEvents txtLastLogon As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabRoles As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnAddAll As System.Windows.Forms.Button
End Class
