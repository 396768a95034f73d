<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComplaints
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
        Me.components = New System.ComponentModel.Container()
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComplaints))
        Me.ComplaintsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ComplaintsBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ComplaintsBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtBillNo = New NorvaRix.iTextBox()
        Me.cboItemDesc = New NorvaRix.iComboBox()
        Me.txtMgrRemarks = New NorvaRix.iTextBox()
        Me.txtCustRemarks = New NorvaRix.iTextBox()
        Me.txtContact = New NorvaRix.iTextBox()
        Me.txtCustomer = New NorvaRix.iTextBox()
        Me.dtpDate = New NorvaRix.iDateTimePicker()
        Me.cboType = New NorvaRix.iComboBox()
        Me.txtDocID = New NorvaRix.iTextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ComplaintsDataGridView = New System.Windows.Forms.DataGridView()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        CType(Me.ComplaintsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComplaintsBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ComplaintsBindingNavigator.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.ComplaintsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(25, 22)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(44, 13)
        Label2.TabIndex = 2
        Label2.Text = "Doc ID:"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(25, 48)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(34, 13)
        Label3.TabIndex = 4
        Label3.Text = "Type:"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(25, 75)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(56, 13)
        Label4.TabIndex = 6
        Label4.Text = "Doc Date:"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(25, 100)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(54, 13)
        Label6.TabIndex = 10
        Label6.Text = "Customer:"
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(25, 126)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(47, 13)
        Label7.TabIndex = 12
        Label7.Text = "Contact:"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(25, 152)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(40, 13)
        Label8.TabIndex = 14
        Label8.Text = "Bill No:"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Location = New System.Drawing.Point(25, 178)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(58, 13)
        Label9.TabIndex = 16
        Label9.Text = "Item Desc:"
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(25, 204)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(76, 13)
        Label10.TabIndex = 18
        Label10.Text = "Cust Remarks:"
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Location = New System.Drawing.Point(25, 230)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(73, 13)
        Label11.TabIndex = 20
        Label11.Text = "Mgr Remarks:"
        '
        'ComplaintsBindingNavigator
        '
        Me.ComplaintsBindingNavigator.AddNewItem = Nothing
        Me.ComplaintsBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.ComplaintsBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.ComplaintsBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorDeleteItem, Me.ComplaintsBindingNavigatorSaveItem})
        Me.ComplaintsBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.ComplaintsBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.ComplaintsBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.ComplaintsBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.ComplaintsBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.ComplaintsBindingNavigator.Name = "ComplaintsBindingNavigator"
        Me.ComplaintsBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.ComplaintsBindingNavigator.Size = New System.Drawing.Size(867, 25)
        Me.ComplaintsBindingNavigator.TabIndex = 1
        Me.ComplaintsBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Delete"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ComplaintsBindingNavigatorSaveItem
        '
        Me.ComplaintsBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ComplaintsBindingNavigatorSaveItem.Image = CType(resources.GetObject("ComplaintsBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.ComplaintsBindingNavigatorSaveItem.Name = "ComplaintsBindingNavigatorSaveItem"
        Me.ComplaintsBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.ComplaintsBindingNavigatorSaveItem.Text = "Save Data"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(21, 38)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(834, 444)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(826, 418)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "New Query"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtBillNo)
        Me.GroupBox2.Controls.Add(Me.cboItemDesc)
        Me.GroupBox2.Controls.Add(Me.txtMgrRemarks)
        Me.GroupBox2.Controls.Add(Me.txtCustRemarks)
        Me.GroupBox2.Controls.Add(Me.txtContact)
        Me.GroupBox2.Controls.Add(Me.txtCustomer)
        Me.GroupBox2.Controls.Add(Me.dtpDate)
        Me.GroupBox2.Controls.Add(Me.cboType)
        Me.GroupBox2.Controls.Add(Me.txtDocID)
        Me.GroupBox2.Controls.Add(Me.btnAdd)
        Me.GroupBox2.Controls.Add(Label2)
        Me.GroupBox2.Controls.Add(Label3)
        Me.GroupBox2.Controls.Add(Label4)
        Me.GroupBox2.Controls.Add(Label6)
        Me.GroupBox2.Controls.Add(Label7)
        Me.GroupBox2.Controls.Add(Label8)
        Me.GroupBox2.Controls.Add(Label9)
        Me.GroupBox2.Controls.Add(Label10)
        Me.GroupBox2.Controls.Add(Label11)
        Me.GroupBox2.Location = New System.Drawing.Point(24, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(768, 381)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'txtBillNo
        '
        Me.txtBillNo.FormatNumber = True
        Me.txtBillNo.Location = New System.Drawing.Point(107, 149)
        Me.txtBillNo.Name = "txtBillNo"
        Me.txtBillNo.NavigationColumn = ""
        Me.txtBillNo.NavigationTable = ""
        Me.txtBillNo.NumericOnly = True
        Me.txtBillNo.Size = New System.Drawing.Size(100, 20)
        Me.txtBillNo.TabIndex = 45
        Me.txtBillNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBillNo.ToolTipText = ""
        Me.txtBillNo.UpperCase = False
        '
        'cboItemDesc
        '
        Me.cboItemDesc.FormattingEnabled = True
        Me.cboItemDesc.Location = New System.Drawing.Point(107, 175)
        Me.cboItemDesc.Name = "cboItemDesc"
        Me.cboItemDesc.Size = New System.Drawing.Size(345, 21)
        Me.cboItemDesc.TabIndex = 44
        Me.cboItemDesc.ToolTipText = ""
        '
        'txtMgrRemarks
        '
        Me.txtMgrRemarks.FormatNumber = True
        Me.txtMgrRemarks.Location = New System.Drawing.Point(107, 227)
        Me.txtMgrRemarks.Name = "txtMgrRemarks"
        Me.txtMgrRemarks.NavigationColumn = ""
        Me.txtMgrRemarks.NavigationTable = ""
        Me.txtMgrRemarks.NumericOnly = False
        Me.txtMgrRemarks.Size = New System.Drawing.Size(345, 20)
        Me.txtMgrRemarks.TabIndex = 43
        Me.txtMgrRemarks.ToolTipText = ""
        Me.txtMgrRemarks.UpperCase = False
        '
        'txtCustRemarks
        '
        Me.txtCustRemarks.FormatNumber = True
        Me.txtCustRemarks.Location = New System.Drawing.Point(107, 201)
        Me.txtCustRemarks.Name = "txtCustRemarks"
        Me.txtCustRemarks.NavigationColumn = ""
        Me.txtCustRemarks.NavigationTable = ""
        Me.txtCustRemarks.NumericOnly = False
        Me.txtCustRemarks.Size = New System.Drawing.Size(345, 20)
        Me.txtCustRemarks.TabIndex = 42
        Me.txtCustRemarks.ToolTipText = ""
        Me.txtCustRemarks.UpperCase = False
        '
        'txtContact
        '
        Me.txtContact.FormatNumber = True
        Me.txtContact.Location = New System.Drawing.Point(107, 123)
        Me.txtContact.Name = "txtContact"
        Me.txtContact.NavigationColumn = ""
        Me.txtContact.NavigationTable = ""
        Me.txtContact.NumericOnly = False
        Me.txtContact.Size = New System.Drawing.Size(205, 20)
        Me.txtContact.TabIndex = 41
        Me.txtContact.ToolTipText = ""
        Me.txtContact.UpperCase = False
        '
        'txtCustomer
        '
        Me.txtCustomer.FormatNumber = True
        Me.txtCustomer.Location = New System.Drawing.Point(107, 97)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.NavigationColumn = ""
        Me.txtCustomer.NavigationTable = ""
        Me.txtCustomer.NumericOnly = False
        Me.txtCustomer.Size = New System.Drawing.Size(345, 20)
        Me.txtCustomer.TabIndex = 40
        Me.txtCustomer.ToolTipText = ""
        Me.txtCustomer.UpperCase = False
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDate.Location = New System.Drawing.Point(107, 72)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(104, 20)
        Me.dtpDate.TabIndex = 39
        '
        'cboType
        '
        Me.cboType.DataSource = Me.ComplaintsBindingSource
        Me.cboType.DisplayMember = "descp"
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(107, 45)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(141, 21)
        Me.cboType.TabIndex = 38
        Me.cboType.ToolTipText = ""
        Me.cboType.ValueMember = "id"
        '
        'txtDocID
        '
        Me.txtDocID.FormatNumber = True
        Me.txtDocID.Location = New System.Drawing.Point(107, 19)
        Me.txtDocID.Name = "txtDocID"
        Me.txtDocID.NavigationColumn = ""
        Me.txtDocID.NavigationTable = ""
        Me.txtDocID.NumericOnly = False
        Me.txtDocID.ReadOnly = True
        Me.txtDocID.Size = New System.Drawing.Size(100, 20)
        Me.txtDocID.TabIndex = 37
        Me.txtDocID.ToolTipText = ""
        Me.txtDocID.UpperCase = False
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(28, 284)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 36
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ComplaintsDataGridView)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(826, 418)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Listing"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ComplaintsDataGridView
        '
        Me.ComplaintsDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComplaintsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ComplaintsDataGridView.AllowUserToAddRows = False
        Me.ComplaintsDataGridView.Location = New System.Drawing.Point(25, 21)
        Me.ComplaintsDataGridView.Name = "ComplaintsDataGridView"
        Me.ComplaintsDataGridView.Size = New System.Drawing.Size(780, 374)
        Me.ComplaintsDataGridView.TabIndex = 0
        '
        'frmComplaints
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(867, 495)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ComplaintsBindingNavigator)
        Me.Name = "frmComplaints"
        Me.Text = "Customer Queries"
        CType(Me.ComplaintsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComplaintsBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ComplaintsBindingNavigator.ResumeLayout(False)
        Me.ComplaintsBindingNavigator.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.ComplaintsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComplaintsBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComplaintsBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ComplaintsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents txtBillNo As NorvaRix.iTextBox
    Friend WithEvents cboItemDesc As NorvaRix.iComboBox
    Friend WithEvents txtMgrRemarks As NorvaRix.iTextBox
    Friend WithEvents txtCustRemarks As NorvaRix.iTextBox
    Friend WithEvents txtContact As NorvaRix.iTextBox
    Friend WithEvents txtCustomer As NorvaRix.iTextBox
    Friend WithEvents dtpDate As NorvaRix.iDateTimePicker
    Friend WithEvents cboType As NorvaRix.iComboBox
    Friend WithEvents txtDocID As NorvaRix.iTextBox
    Friend WithEvents ComplaintsBindingSource As System.Windows.Forms.BindingSource
End Class
