<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSales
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
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSales))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDocDate = New NorvaRix.iTextBox()
        Me.txtDocID = New NorvaRix.iTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtFindSalePerson = New NorvaRix.iTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboSalePerson = New NorvaRix.iComboBox()
        Me.txtCustName = New NorvaRix.iTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.txtCustID = New NorvaRix.iTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtNetAmt = New NorvaRix.iTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTotalDisc = New NorvaRix.iTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTotalAmt = New NorvaRix.iTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTotalAdv = New NorvaRix.iTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtTotalTax = New NorvaRix.iTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTotalQty = New NorvaRix.iTextBox()
        Me.txtApproval = New NorvaRix.iTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtBalance = New NorvaRix.iTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCash = New NorvaRix.iTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboModeOfPayment = New NorvaRix.iComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.grdSales = New NorvaRix.iDataGridView()
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.finditem = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Descp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qty1 = New NorvaRix.xGridNumCol()
        Me.Rate = New NorvaRix.xGridNumCol()
        Me.Disc1 = New NorvaRix.xGridNumCol()
        Me.Amount1 = New NorvaRix.xGridNumCol()
        Me.DiscAmt1 = New NorvaRix.xGridNumCol()
        Me.NetAmount1 = New NorvaRix.xGridNumCol()
        Me.UserID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.brandid = New NorvaRix.xGridNumCol()
        Me.TaxPer = New NorvaRix.xGridNumCol()
        Me.TaxAmt = New NorvaRix.xGridNumCol()
        Me.DRemarks = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.txtSlipAmt = New NorvaRix.iTextBox()
        Me.btnAddAdj = New System.Windows.Forms.Button()
        Me.txtSlipNo = New NorvaRix.iTextBox()
        Me.cboSlipType = New NorvaRix.iComboBox()
        Me.grdSlips = New NorvaRix.iDataGridView()
        Me.SlipType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.SlipNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtPswd = New NorvaRix.iTextBox()
        Me.cboUser = New NorvaRix.iComboBox()
        Me.txtPer = New NorvaRix.iTextBox()
        Me.txtDiscAmt = New NorvaRix.iTextBox()
        Me.btnAddDisc = New System.Windows.Forms.Button()
        Me.txtRemarks = New NorvaRix.iTextBox()
        Me.cboDisc = New NorvaRix.iComboBox()
        Me.grdDisc = New NorvaRix.iDataGridView()
        Me.DiscType = New NorvaRix.xGridNumCol()
        Me.Remarks = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Per = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.discamt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.userid1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesPersonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarcodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaymentModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalePrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowHideDiscountAdjustmentOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScanQtyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmHold = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkNoHeader = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.grdSlips, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDisc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 26)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "No."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 55)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Date"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDocDate)
        Me.GroupBox1.Controls.Add(Me.txtDocID)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 31)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(187, 88)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Document"
        '
        'txtDocDate
        '
        Me.txtDocDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocDate.BackColor = System.Drawing.SystemColors.GrayText
        Me.txtDocDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDocDate.Enabled = False
        Me.txtDocDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocDate.ForeColor = System.Drawing.Color.White
        Me.txtDocDate.FormatNumber = True
        Me.txtDocDate.Location = New System.Drawing.Point(70, 51)
        Me.txtDocDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDocDate.Name = "txtDocDate"
        Me.txtDocDate.NavigationColumn = ""
        Me.txtDocDate.NavigationTable = ""
        Me.txtDocDate.NumericOnly = False
        Me.txtDocDate.Size = New System.Drawing.Size(102, 22)
        Me.txtDocDate.TabIndex = 3
        Me.txtDocDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDocDate.ToolTipText = ""
        Me.txtDocDate.UpperCase = False
        '
        'txtDocID
        '
        Me.txtDocID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocID.BackColor = System.Drawing.SystemColors.GrayText
        Me.txtDocID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDocID.Enabled = False
        Me.txtDocID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocID.ForeColor = System.Drawing.Color.White
        Me.txtDocID.FormatNumber = True
        Me.txtDocID.Location = New System.Drawing.Point(70, 22)
        Me.txtDocID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDocID.Name = "txtDocID"
        Me.txtDocID.NavigationColumn = ""
        Me.txtDocID.NavigationTable = ""
        Me.txtDocID.NumericOnly = True
        Me.txtDocID.Size = New System.Drawing.Size(102, 22)
        Me.txtDocID.TabIndex = 1
        Me.txtDocID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDocID.ToolTipText = ""
        Me.txtDocID.UpperCase = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtFindSalePerson)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cboSalePerson)
        Me.GroupBox2.Controls.Add(Me.txtCustName)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.btnFind)
        Me.GroupBox2.Controls.Add(Me.txtCustID)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(223, 31)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox2.Size = New System.Drawing.Size(749, 88)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'txtFindSalePerson
        '
        Me.txtFindSalePerson.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFindSalePerson.FormatNumber = True
        Me.txtFindSalePerson.Location = New System.Drawing.Point(567, 48)
        Me.txtFindSalePerson.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtFindSalePerson.Name = "txtFindSalePerson"
        Me.txtFindSalePerson.NavigationColumn = ""
        Me.txtFindSalePerson.NavigationTable = ""
        Me.txtFindSalePerson.NumericOnly = False
        Me.txtFindSalePerson.Size = New System.Drawing.Size(116, 20)
        Me.txtFindSalePerson.TabIndex = 7
        Me.txtFindSalePerson.ToolTipText = ""
        Me.txtFindSalePerson.UpperCase = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 51)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Customer Name"
        '
        'cboSalePerson
        '
        Me.cboSalePerson.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSalePerson.FormattingEnabled = True
        Me.cboSalePerson.Location = New System.Drawing.Point(567, 24)
        Me.cboSalePerson.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboSalePerson.Name = "cboSalePerson"
        Me.cboSalePerson.Size = New System.Drawing.Size(166, 21)
        Me.cboSalePerson.TabIndex = 6
        Me.cboSalePerson.ToolTipText = ""
        '
        'txtCustName
        '
        Me.txtCustName.FormatNumber = True
        Me.txtCustName.Location = New System.Drawing.Point(106, 48)
        Me.txtCustName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.NavigationColumn = ""
        Me.txtCustName.NavigationTable = ""
        Me.txtCustName.NumericOnly = False
        Me.txtCustName.Size = New System.Drawing.Size(293, 20)
        Me.txtCustName.TabIndex = 4
        Me.txtCustName.ToolTipText = ""
        Me.txtCustName.UpperCase = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(491, 27)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Sales Person"
        '
        'btnFind
        '
        Me.btnFind.Image = My.Resources.Resources.find
        Me.btnFind.Location = New System.Drawing.Point(206, 22)
        Me.btnFind.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(25, 22)
        Me.btnFind.TabIndex = 2
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'txtCustID
        '
        Me.txtCustID.FormatNumber = True
        Me.txtCustID.Location = New System.Drawing.Point(106, 23)
        Me.txtCustID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCustID.Name = "txtCustID"
        Me.txtCustID.NavigationColumn = ""
        Me.txtCustID.NavigationTable = ""
        Me.txtCustID.NumericOnly = False
        Me.txtCustID.Size = New System.Drawing.Size(100, 20)
        Me.txtCustID.TabIndex = 1
        Me.txtCustID.ToolTipText = ""
        Me.txtCustID.UpperCase = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 26)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Customer"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label13.Location = New System.Drawing.Point(474, 24)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 16)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Total Qty."
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtNetAmt)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtTotalDisc)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtTotalAmt)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtTotalAdv)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Location = New System.Drawing.Point(668, 392)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox3.Size = New System.Drawing.Size(304, 144)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Totals"
        '
        'txtNetAmt
        '
        Me.txtNetAmt.BackColor = System.Drawing.Color.Maroon
        Me.txtNetAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetAmt.ForeColor = System.Drawing.Color.White
        Me.txtNetAmt.FormatNumber = True
        Me.txtNetAmt.Location = New System.Drawing.Point(188, 106)
        Me.txtNetAmt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtNetAmt.Name = "txtNetAmt"
        Me.txtNetAmt.NavigationColumn = ""
        Me.txtNetAmt.NavigationTable = ""
        Me.txtNetAmt.NumericOnly = True
        Me.txtNetAmt.ReadOnly = True
        Me.txtNetAmt.Size = New System.Drawing.Size(99, 31)
        Me.txtNetAmt.TabIndex = 7
        Me.txtNetAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNetAmt.ToolTipText = ""
        Me.txtNetAmt.UpperCase = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label12.Location = New System.Drawing.Point(17, 113)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(162, 16)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Net Amount to be Paid"
        '
        'txtTotalDisc
        '
        Me.txtTotalDisc.BackColor = System.Drawing.SystemColors.GrayText
        Me.txtTotalDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalDisc.Enabled = False
        Me.txtTotalDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDisc.ForeColor = System.Drawing.Color.White
        Me.txtTotalDisc.FormatNumber = True
        Me.txtTotalDisc.Location = New System.Drawing.Point(188, 78)
        Me.txtTotalDisc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTotalDisc.Name = "txtTotalDisc"
        Me.txtTotalDisc.NavigationColumn = ""
        Me.txtTotalDisc.NavigationTable = ""
        Me.txtTotalDisc.NumericOnly = True
        Me.txtTotalDisc.Size = New System.Drawing.Size(99, 22)
        Me.txtTotalDisc.TabIndex = 5
        Me.txtTotalDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalDisc.ToolTipText = ""
        Me.txtTotalDisc.UpperCase = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label10.Location = New System.Drawing.Point(17, 80)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 16)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Discounts"
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.BackColor = System.Drawing.SystemColors.GrayText
        Me.txtTotalAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAmt.Enabled = False
        Me.txtTotalAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAmt.ForeColor = System.Drawing.Color.White
        Me.txtTotalAmt.FormatNumber = True
        Me.txtTotalAmt.Location = New System.Drawing.Point(188, 15)
        Me.txtTotalAmt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.NavigationColumn = ""
        Me.txtTotalAmt.NavigationTable = ""
        Me.txtTotalAmt.NumericOnly = True
        Me.txtTotalAmt.ReadOnly = True
        Me.txtTotalAmt.Size = New System.Drawing.Size(99, 29)
        Me.txtTotalAmt.TabIndex = 1
        Me.txtTotalAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalAmt.ToolTipText = ""
        Me.txtTotalAmt.UpperCase = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label9.Location = New System.Drawing.Point(17, 25)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Total Amount"
        '
        'txtTotalAdv
        '
        Me.txtTotalAdv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAdv.Enabled = False
        Me.txtTotalAdv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAdv.ForeColor = System.Drawing.Color.White
        Me.txtTotalAdv.FormatNumber = True
        Me.txtTotalAdv.Location = New System.Drawing.Point(188, 50)
        Me.txtTotalAdv.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTotalAdv.Name = "txtTotalAdv"
        Me.txtTotalAdv.NavigationColumn = ""
        Me.txtTotalAdv.NavigationTable = ""
        Me.txtTotalAdv.NumericOnly = True
        Me.txtTotalAdv.Size = New System.Drawing.Size(99, 22)
        Me.txtTotalAdv.TabIndex = 3
        Me.txtTotalAdv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalAdv.ToolTipText = ""
        Me.txtTotalAdv.UpperCase = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label11.Location = New System.Drawing.Point(17, 52)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(154, 16)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Advance/Credit Slips"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.chkNoHeader)
        Me.GroupBox4.Controls.Add(Me.txtTotalTax)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.txtTotalQty)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.txtApproval)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.btnSave)
        Me.GroupBox4.Controls.Add(Me.txtBalance)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.txtCash)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.cboModeOfPayment)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Location = New System.Drawing.Point(18, 392)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox4.Size = New System.Drawing.Size(641, 144)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'txtTotalTax
        '
        Me.txtTotalTax.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalTax.BackColor = System.Drawing.SystemColors.GrayText
        Me.txtTotalTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalTax.Enabled = False
        Me.txtTotalTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTax.ForeColor = System.Drawing.Color.White
        Me.txtTotalTax.FormatNumber = True
        Me.txtTotalTax.Location = New System.Drawing.Point(554, 49)
        Me.txtTotalTax.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTotalTax.Name = "txtTotalTax"
        Me.txtTotalTax.NavigationColumn = ""
        Me.txtTotalTax.NavigationTable = ""
        Me.txtTotalTax.NumericOnly = True
        Me.txtTotalTax.Size = New System.Drawing.Size(73, 22)
        Me.txtTotalTax.TabIndex = 12
        Me.txtTotalTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalTax.ToolTipText = ""
        Me.txtTotalTax.UpperCase = False
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label15.Location = New System.Drawing.Point(474, 51)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(74, 16)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Total Tax"
        '
        'txtTotalQty
        '
        Me.txtTotalQty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalQty.BackColor = System.Drawing.SystemColors.GrayText
        Me.txtTotalQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalQty.Enabled = False
        Me.txtTotalQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalQty.ForeColor = System.Drawing.Color.White
        Me.txtTotalQty.FormatNumber = True
        Me.txtTotalQty.Location = New System.Drawing.Point(554, 22)
        Me.txtTotalQty.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.NavigationColumn = ""
        Me.txtTotalQty.NavigationTable = ""
        Me.txtTotalQty.NumericOnly = True
        Me.txtTotalQty.Size = New System.Drawing.Size(73, 22)
        Me.txtTotalQty.TabIndex = 9
        Me.txtTotalQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalQty.ToolTipText = ""
        Me.txtTotalQty.UpperCase = False
        '
        'txtApproval
        '
        Me.txtApproval.FormatNumber = True
        Me.txtApproval.Location = New System.Drawing.Point(148, 72)
        Me.txtApproval.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtApproval.Name = "txtApproval"
        Me.txtApproval.NavigationColumn = ""
        Me.txtApproval.NavigationTable = ""
        Me.txtApproval.NumericOnly = True
        Me.txtApproval.Size = New System.Drawing.Size(100, 20)
        Me.txtApproval.TabIndex = 5
        Me.txtApproval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtApproval.ToolTipText = ""
        Me.txtApproval.UpperCase = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 72)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Approval #"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.Blue
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(510, 98)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(112, 30)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "Save && Print"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'txtBalance
        '
        Me.txtBalance.BackColor = System.Drawing.Color.DarkGreen
        Me.txtBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBalance.ForeColor = System.Drawing.Color.White
        Me.txtBalance.FormatNumber = True
        Me.txtBalance.Location = New System.Drawing.Point(148, 98)
        Me.txtBalance.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.NavigationColumn = ""
        Me.txtBalance.NavigationTable = ""
        Me.txtBalance.NumericOnly = True
        Me.txtBalance.ReadOnly = True
        Me.txtBalance.Size = New System.Drawing.Size(99, 22)
        Me.txtBalance.TabIndex = 7
        Me.txtBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBalance.ToolTipText = ""
        Me.txtBalance.UpperCase = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(14, 102)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Balance to Customer:"
        '
        'txtCash
        '
        Me.txtCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCash.FormatNumber = True
        Me.txtCash.Location = New System.Drawing.Point(148, 46)
        Me.txtCash.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtCash.Name = "txtCash"
        Me.txtCash.NavigationColumn = ""
        Me.txtCash.NavigationTable = ""
        Me.txtCash.NumericOnly = True
        Me.txtCash.Size = New System.Drawing.Size(100, 20)
        Me.txtCash.TabIndex = 3
        Me.txtCash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCash.ToolTipText = "Cash Received from Customers"
        Me.txtCash.UpperCase = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 49)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Cash Received"
        '
        'cboModeOfPayment
        '
        Me.cboModeOfPayment.FormattingEnabled = True
        Me.cboModeOfPayment.Location = New System.Drawing.Point(148, 19)
        Me.cboModeOfPayment.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboModeOfPayment.Name = "cboModeOfPayment"
        Me.cboModeOfPayment.Size = New System.Drawing.Size(161, 21)
        Me.cboModeOfPayment.TabIndex = 1
        Me.cboModeOfPayment.ToolTipText = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 22)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Payment Mode"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(18, 125)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdSales)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(954, 258)
        Me.SplitContainer1.SplitterDistance = 608
        Me.SplitContainer1.TabIndex = 13
        '
        'grdSales
        '
        Me.grdSales.ColumnHeadersHeight = 40
        Me.grdSales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemID, Me.finditem, Me.Descp, Me.Qty1, Me.Rate, Me.Disc1, Me.Amount1, Me.DiscAmt1, Me.NetAmount1, Me.UserID, Me.brandid, Me.TaxPer, Me.TaxAmt, Me.DRemarks})
        Me.grdSales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSales.Location = New System.Drawing.Point(0, 0)
        Me.grdSales.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grdSales.Name = "grdSales"
        Me.grdSales.NextCellOnEnter = False
        Me.grdSales.RowHeadersWidth = 25
        Me.grdSales.Size = New System.Drawing.Size(608, 258)
        Me.grdSales.TabIndex = 0
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        Me.ItemID.HeaderText = "Barcode"
        Me.ItemID.MaxInputLength = 24
        Me.ItemID.Name = "ItemID"
        '
        'finditem
        '
        Me.finditem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.finditem.HeaderText = ""
        Me.finditem.Name = "finditem"
        Me.finditem.Width = 20
        '
        'Descp
        '
        Me.Descp.DataPropertyName = "Descp"
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Info
        Me.Descp.DefaultCellStyle = DataGridViewCellStyle15
        Me.Descp.HeaderText = "Item Description"
        Me.Descp.Name = "Descp"
        Me.Descp.ReadOnly = True
        Me.Descp.Width = 200
        '
        'Qty1
        '
        Me.Qty1.AllowDateSep = False
        Me.Qty1.AllowDecimal = True
        Me.Qty1.AllowMinus = True
        Me.Qty1.DataPropertyName = "Qty"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Qty1.DefaultCellStyle = DataGridViewCellStyle16
        Me.Qty1.HeaderText = "Qty."
        Me.Qty1.MaxInputLength = 0
        Me.Qty1.Name = "Qty1"
        Me.Qty1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Qty1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Qty1.Width = 50
        '
        'Rate
        '
        Me.Rate.AllowDateSep = False
        Me.Rate.AllowDecimal = True
        Me.Rate.AllowMinus = True
        Me.Rate.DataPropertyName = "Rate"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Info
        Me.Rate.DefaultCellStyle = DataGridViewCellStyle17
        Me.Rate.HeaderText = "Rate"
        Me.Rate.MaxInputLength = 0
        Me.Rate.Name = "Rate"
        Me.Rate.ReadOnly = True
        Me.Rate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Rate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Rate.Width = 60
        '
        'Disc1
        '
        Me.Disc1.AllowDateSep = False
        Me.Disc1.AllowDecimal = True
        Me.Disc1.AllowMinus = True
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Info
        Me.Disc1.DefaultCellStyle = DataGridViewCellStyle18
        Me.Disc1.HeaderText = "Disc."
        Me.Disc1.MaxInputLength = 0
        Me.Disc1.Name = "Disc1"
        Me.Disc1.ReadOnly = True
        Me.Disc1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Disc1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Disc1.Width = 60
        '
        'Amount1
        '
        Me.Amount1.AllowDateSep = False
        Me.Amount1.AllowDecimal = True
        Me.Amount1.AllowMinus = True
        Me.Amount1.DataPropertyName = "Amount"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Info
        Me.Amount1.DefaultCellStyle = DataGridViewCellStyle19
        Me.Amount1.HeaderText = "Amount"
        Me.Amount1.MaxInputLength = 0
        Me.Amount1.Name = "Amount1"
        Me.Amount1.ReadOnly = True
        Me.Amount1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Amount1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DiscAmt1
        '
        Me.DiscAmt1.AllowDateSep = False
        Me.DiscAmt1.AllowDecimal = True
        Me.DiscAmt1.AllowMinus = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Info
        Me.DiscAmt1.DefaultCellStyle = DataGridViewCellStyle20
        Me.DiscAmt1.HeaderText = "Disc. Amount"
        Me.DiscAmt1.MaxInputLength = 0
        Me.DiscAmt1.Name = "DiscAmt1"
        Me.DiscAmt1.ReadOnly = True
        Me.DiscAmt1.Width = 60
        '
        'NetAmount1
        '
        Me.NetAmount1.AllowDateSep = False
        Me.NetAmount1.AllowDecimal = True
        Me.NetAmount1.AllowMinus = True
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Info
        Me.NetAmount1.DefaultCellStyle = DataGridViewCellStyle21
        Me.NetAmount1.HeaderText = "Net Amount"
        Me.NetAmount1.MaxInputLength = 0
        Me.NetAmount1.Name = "NetAmount1"
        Me.NetAmount1.ReadOnly = True
        '
        'UserID
        '
        Me.UserID.DataPropertyName = "UserID"
        Me.UserID.HeaderText = "Sale Person"
        Me.UserID.Name = "UserID"
        Me.UserID.Width = 60
        '
        'brandid
        '
        Me.brandid.AllowDateSep = False
        Me.brandid.AllowDecimal = True
        Me.brandid.AllowMinus = True
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Info
        Me.brandid.DefaultCellStyle = DataGridViewCellStyle22
        Me.brandid.HeaderText = "Brand"
        Me.brandid.MaxInputLength = 0
        Me.brandid.Name = "brandid"
        Me.brandid.ReadOnly = True
        Me.brandid.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.brandid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.brandid.Width = 30
        '
        'TaxPer
        '
        Me.TaxPer.AllowDateSep = False
        Me.TaxPer.AllowDecimal = True
        Me.TaxPer.AllowMinus = True
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Info
        Me.TaxPer.DefaultCellStyle = DataGridViewCellStyle23
        Me.TaxPer.HeaderText = "Tax"
        Me.TaxPer.MaxInputLength = 0
        Me.TaxPer.Name = "TaxPer"
        Me.TaxPer.ReadOnly = True
        Me.TaxPer.Width = 50
        '
        'TaxAmt
        '
        Me.TaxAmt.AllowDateSep = False
        Me.TaxAmt.AllowDecimal = True
        Me.TaxAmt.AllowMinus = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Info
        Me.TaxAmt.DefaultCellStyle = DataGridViewCellStyle24
        Me.TaxAmt.HeaderText = "Tax Amount"
        Me.TaxAmt.MaxInputLength = 0
        Me.TaxAmt.Name = "TaxAmt"
        Me.TaxAmt.ReadOnly = True
        Me.TaxAmt.Width = 60
        '
        'DRemarks
        '
        Me.DRemarks.HeaderText = "Remarks"
        Me.DRemarks.MaxInputLength = 100
        Me.DRemarks.Name = "DRemarks"
        Me.DRemarks.Width = 300
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtSlipAmt)
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnAddAdj)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtSlipNo)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cboSlipType)
        Me.SplitContainer2.Panel1.Controls.Add(Me.grdSlips)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtPswd)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cboUser)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtPer)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtDiscAmt)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnAddDisc)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtRemarks)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cboDisc)
        Me.SplitContainer2.Panel2.Controls.Add(Me.grdDisc)
        Me.SplitContainer2.Size = New System.Drawing.Size(342, 258)
        Me.SplitContainer2.SplitterDistance = 118
        Me.SplitContainer2.TabIndex = 0
        '
        'txtSlipAmt
        '
        Me.txtSlipAmt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSlipAmt.BackColor = System.Drawing.SystemColors.Highlight
        Me.txtSlipAmt.ForeColor = System.Drawing.Color.White
        Me.txtSlipAmt.FormatNumber = True
        Me.txtSlipAmt.Location = New System.Drawing.Point(229, 3)
        Me.txtSlipAmt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtSlipAmt.Name = "txtSlipAmt"
        Me.txtSlipAmt.NavigationColumn = ""
        Me.txtSlipAmt.NavigationTable = ""
        Me.txtSlipAmt.NumericOnly = False
        Me.txtSlipAmt.ReadOnly = True
        Me.txtSlipAmt.Size = New System.Drawing.Size(57, 20)
        Me.txtSlipAmt.TabIndex = 2
        Me.txtSlipAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSlipAmt.ToolTipText = "Slip Amount"
        Me.txtSlipAmt.UpperCase = False
        '
        'btnAddAdj
        '
        Me.btnAddAdj.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddAdj.Location = New System.Drawing.Point(298, 2)
        Me.btnAddAdj.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnAddAdj.Name = "btnAddAdj"
        Me.btnAddAdj.Size = New System.Drawing.Size(40, 23)
        Me.btnAddAdj.TabIndex = 3
        Me.btnAddAdj.Text = "Add"
        Me.btnAddAdj.UseVisualStyleBackColor = True
        '
        'txtSlipNo
        '
        Me.txtSlipNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSlipNo.FormatNumber = True
        Me.txtSlipNo.Location = New System.Drawing.Point(159, 3)
        Me.txtSlipNo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtSlipNo.Name = "txtSlipNo"
        Me.txtSlipNo.NavigationColumn = ""
        Me.txtSlipNo.NavigationTable = ""
        Me.txtSlipNo.NumericOnly = False
        Me.txtSlipNo.Size = New System.Drawing.Size(64, 20)
        Me.txtSlipNo.TabIndex = 1
        Me.txtSlipNo.ToolTipText = "Slip Number"
        Me.txtSlipNo.UpperCase = False
        '
        'cboSlipType
        '
        Me.cboSlipType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSlipType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlipType.FormattingEnabled = True
        Me.cboSlipType.Location = New System.Drawing.Point(2, 3)
        Me.cboSlipType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboSlipType.Name = "cboSlipType"
        Me.cboSlipType.Size = New System.Drawing.Size(147, 21)
        Me.cboSlipType.TabIndex = 0
        Me.cboSlipType.ToolTipText = "Slip Type"
        '
        'grdSlips
        '
        Me.grdSlips.AllowUserToAddRows = False
        Me.grdSlips.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSlips.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSlips.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SlipType, Me.SlipNo, Me.Amount})
        Me.grdSlips.Location = New System.Drawing.Point(2, 27)
        Me.grdSlips.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grdSlips.Name = "grdSlips"
        Me.grdSlips.NextCellOnEnter = True
        Me.grdSlips.ReadOnly = True
        Me.grdSlips.RowHeadersWidth = 25
        Me.grdSlips.Size = New System.Drawing.Size(339, 88)
        Me.grdSlips.TabIndex = 4
        '
        'SlipType
        '
        Me.SlipType.DataPropertyName = "SlipType"
        Me.SlipType.HeaderText = "Advance/Credit Slip Type"
        Me.SlipType.Name = "SlipType"
        Me.SlipType.ReadOnly = True
        Me.SlipType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SlipType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'SlipNo
        '
        Me.SlipNo.DataPropertyName = "SlipNo"
        Me.SlipNo.HeaderText = "Slip No."
        Me.SlipNo.Name = "SlipNo"
        Me.SlipNo.ReadOnly = True
        Me.SlipNo.Width = 75
        '
        'Amount
        '
        Me.Amount.DataPropertyName = "Amount"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Info
        Me.Amount.DefaultCellStyle = DataGridViewCellStyle25
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        Me.Amount.Width = 75
        '
        'txtPswd
        '
        Me.txtPswd.FormatNumber = True
        Me.txtPswd.Location = New System.Drawing.Point(140, 31)
        Me.txtPswd.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtPswd.Name = "txtPswd"
        Me.txtPswd.NavigationColumn = ""
        Me.txtPswd.NavigationTable = ""
        Me.txtPswd.NumericOnly = False
        Me.txtPswd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtPswd.Size = New System.Drawing.Size(94, 20)
        Me.txtPswd.TabIndex = 5
        Me.txtPswd.ToolTipText = "Password"
        Me.txtPswd.UpperCase = False
        '
        'cboUser
        '
        Me.cboUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUser.FormattingEnabled = True
        Me.cboUser.Location = New System.Drawing.Point(2, 31)
        Me.cboUser.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboUser.Name = "cboUser"
        Me.cboUser.Size = New System.Drawing.Size(132, 21)
        Me.cboUser.TabIndex = 4
        Me.cboUser.ToolTipText = "Authorized Discount User"
        '
        'txtPer
        '
        Me.txtPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPer.BackColor = System.Drawing.SystemColors.Highlight
        Me.txtPer.ForeColor = System.Drawing.Color.White
        Me.txtPer.FormatNumber = True
        Me.txtPer.Location = New System.Drawing.Point(292, 4)
        Me.txtPer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtPer.Name = "txtPer"
        Me.txtPer.NavigationColumn = ""
        Me.txtPer.NavigationTable = ""
        Me.txtPer.NumericOnly = False
        Me.txtPer.ReadOnly = True
        Me.txtPer.Size = New System.Drawing.Size(40, 20)
        Me.txtPer.TabIndex = 3
        Me.txtPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPer.ToolTipText = "Discount %"
        Me.txtPer.UpperCase = False
        '
        'txtDiscAmt
        '
        Me.txtDiscAmt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDiscAmt.ForeColor = System.Drawing.Color.White
        Me.txtDiscAmt.FormatNumber = True
        Me.txtDiscAmt.Location = New System.Drawing.Point(229, 4)
        Me.txtDiscAmt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtDiscAmt.Name = "txtDiscAmt"
        Me.txtDiscAmt.NavigationColumn = ""
        Me.txtDiscAmt.NavigationTable = ""
        Me.txtDiscAmt.NumericOnly = False
        Me.txtDiscAmt.ReadOnly = True
        Me.txtDiscAmt.Size = New System.Drawing.Size(57, 20)
        Me.txtDiscAmt.TabIndex = 2
        Me.txtDiscAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDiscAmt.ToolTipText = "Discount Amount"
        Me.txtDiscAmt.UpperCase = False
        '
        'btnAddDisc
        '
        Me.btnAddDisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddDisc.Location = New System.Drawing.Point(292, 28)
        Me.btnAddDisc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnAddDisc.Name = "btnAddDisc"
        Me.btnAddDisc.Size = New System.Drawing.Size(40, 23)
        Me.btnAddDisc.TabIndex = 6
        Me.btnAddDisc.Text = "Add"
        Me.btnAddDisc.UseVisualStyleBackColor = True
        '
        'txtRemarks
        '
        Me.txtRemarks.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRemarks.FormatNumber = True
        Me.txtRemarks.Location = New System.Drawing.Point(159, 4)
        Me.txtRemarks.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.NavigationColumn = ""
        Me.txtRemarks.NavigationTable = ""
        Me.txtRemarks.NumericOnly = False
        Me.txtRemarks.Size = New System.Drawing.Size(64, 20)
        Me.txtRemarks.TabIndex = 1
        Me.txtRemarks.ToolTipText = "Remarks"
        Me.txtRemarks.UpperCase = False
        '
        'cboDisc
        '
        Me.cboDisc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDisc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDisc.FormattingEnabled = True
        Me.cboDisc.Location = New System.Drawing.Point(2, 4)
        Me.cboDisc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cboDisc.Name = "cboDisc"
        Me.cboDisc.Size = New System.Drawing.Size(148, 21)
        Me.cboDisc.TabIndex = 0
        Me.cboDisc.ToolTipText = "Select Discount"
        '
        'grdDisc
        '
        Me.grdDisc.AllowUserToAddRows = False
        Me.grdDisc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDisc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDisc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DiscType, Me.Remarks, Me.Per, Me.discamt, Me.userid1})
        Me.grdDisc.Location = New System.Drawing.Point(2, 58)
        Me.grdDisc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grdDisc.Name = "grdDisc"
        Me.grdDisc.NextCellOnEnter = True
        Me.grdDisc.ReadOnly = True
        Me.grdDisc.RowHeadersWidth = 25
        Me.grdDisc.Size = New System.Drawing.Size(339, 86)
        Me.grdDisc.TabIndex = 7
        '
        'DiscType
        '
        Me.DiscType.AllowDateSep = False
        Me.DiscType.AllowDecimal = True
        Me.DiscType.AllowMinus = True
        Me.DiscType.DataPropertyName = "DiscountID"
        Me.DiscType.HeaderText = "Discount Type"
        Me.DiscType.MaxInputLength = 0
        Me.DiscType.Name = "DiscType"
        Me.DiscType.ReadOnly = True
        Me.DiscType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DiscType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DiscType.Width = 90
        '
        'Remarks
        '
        Me.Remarks.DataPropertyName = "Remarks"
        Me.Remarks.HeaderText = "Remarks"
        Me.Remarks.Name = "Remarks"
        Me.Remarks.ReadOnly = True
        Me.Remarks.Width = 70
        '
        'Per
        '
        Me.Per.DataPropertyName = "Qty"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Info
        Me.Per.DefaultCellStyle = DataGridViewCellStyle26
        Me.Per.HeaderText = "Per"
        Me.Per.Name = "Per"
        Me.Per.ReadOnly = True
        Me.Per.Width = 40
        '
        'discamt
        '
        Me.discamt.DataPropertyName = "Amount"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Info
        Me.discamt.DefaultCellStyle = DataGridViewCellStyle27
        Me.discamt.HeaderText = "Amount"
        Me.discamt.Name = "discamt"
        Me.discamt.ReadOnly = True
        Me.discamt.Width = 50
        '
        'userid1
        '
        Me.userid1.DataPropertyName = "userid"
        Me.userid1.HeaderText = "By User"
        Me.userid1.Name = "userid1"
        Me.userid1.ReadOnly = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.PrintToolStripMenuItem, Me.ScanQtyToolStripMenuItem, Me.tsmHold})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(984, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomerToolStripMenuItem, Me.SalesPersonToolStripMenuItem, Me.BarcodeToolStripMenuItem, Me.PaymentModeToolStripMenuItem, Me.SalePrintToolStripMenuItem, Me.ToolStripSeparator1, Me.ShowHideDiscountAdjustmentOptionsToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(122, 20)
        Me.ToolStripMenuItem1.Text = "Keyboard Shortcuts"
        '
        'CustomerToolStripMenuItem
        '
        Me.CustomerToolStripMenuItem.Name = "CustomerToolStripMenuItem"
        Me.CustomerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.CustomerToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.CustomerToolStripMenuItem.Text = "Customer"
        '
        'SalesPersonToolStripMenuItem
        '
        Me.SalesPersonToolStripMenuItem.Name = "SalesPersonToolStripMenuItem"
        Me.SalesPersonToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.SalesPersonToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.SalesPersonToolStripMenuItem.Text = "Sales Person"
        '
        'BarcodeToolStripMenuItem
        '
        Me.BarcodeToolStripMenuItem.Name = "BarcodeToolStripMenuItem"
        Me.BarcodeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.BarcodeToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.BarcodeToolStripMenuItem.Text = "Barcode"
        '
        'PaymentModeToolStripMenuItem
        '
        Me.PaymentModeToolStripMenuItem.Name = "PaymentModeToolStripMenuItem"
        Me.PaymentModeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.PaymentModeToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.PaymentModeToolStripMenuItem.Text = "Cash Received"
        '
        'SalePrintToolStripMenuItem
        '
        Me.SalePrintToolStripMenuItem.Name = "SalePrintToolStripMenuItem"
        Me.SalePrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SalePrintToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.SalePrintToolStripMenuItem.Text = "Save && Print"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(335, 6)
        '
        'ShowHideDiscountAdjustmentOptionsToolStripMenuItem
        '
        Me.ShowHideDiscountAdjustmentOptionsToolStripMenuItem.Name = "ShowHideDiscountAdjustmentOptionsToolStripMenuItem"
        Me.ShowHideDiscountAdjustmentOptionsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.ShowHideDiscountAdjustmentOptionsToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.ShowHideDiscountAdjustmentOptionsToolStripMenuItem.Text = "Show/Hide Discount/Adjustment Options"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(116, 20)
        Me.PrintToolStripMenuItem.Text = "&Duplicate Bill Print"
        '
        'ScanQtyToolStripMenuItem
        '
        Me.ScanQtyToolStripMenuItem.Name = "ScanQtyToolStripMenuItem"
        Me.ScanQtyToolStripMenuItem.Size = New System.Drawing.Size(114, 20)
        Me.ScanQtyToolStripMenuItem.Text = "Scan -> Next &Row"
        '
        'tsmHold
        '
        Me.tsmHold.Name = "tsmHold"
        Me.tsmHold.Size = New System.Drawing.Size(51, 20)
        Me.tsmHold.Text = "&HOLD"
        '
        'chkNoHeader
        '
        Me.chkNoHeader.AutoSize = True
        Me.chkNoHeader.Location = New System.Drawing.Point(411, 106)
        Me.chkNoHeader.Name = "chkNoHeader"
        Me.chkNoHeader.Size = New System.Drawing.Size(78, 17)
        Me.chkNoHeader.TabIndex = 13
        Me.chkNoHeader.Text = "No Header"
        Me.chkNoHeader.UseVisualStyleBackColor = True
        '
        'frmSales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 547)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmSales"
        Me.Text = "Sales Entry"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.grdSlips, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDisc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustID As iTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCustName As iTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents cboSalePerson As iComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grdSales As iDataGridView
    Friend WithEvents grdSlips As iDataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCash As iTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboModeOfPayment As iComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAdv As iTextBox
    Friend WithEvents grdDisc As iDataGridView
    Friend WithEvents txtTotalAmt As iTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNetAmt As iTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDisc As iTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTotalQty As iTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtBalance As iTextBox
    Friend WithEvents txtApproval As iTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtDocDate As iTextBox
    Friend WithEvents txtDocID As iTextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SlipType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents SlipNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtSlipAmt As iTextBox
    Friend WithEvents btnAddAdj As System.Windows.Forms.Button
    Friend WithEvents txtSlipNo As iTextBox
    Friend WithEvents cboSlipType As iComboBox
    Friend WithEvents txtDiscAmt As iTextBox
    Friend WithEvents btnAddDisc As System.Windows.Forms.Button
    Friend WithEvents txtRemarks As iTextBox
    Friend WithEvents cboDisc As iComboBox
    Friend WithEvents txtPer As iTextBox
    Friend WithEvents txtPswd As iTextBox
    Friend WithEvents cboUser As iComboBox
    Friend WithEvents DiscType As xGridNumCol
    Friend WithEvents Remarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Per As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents discamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents userid1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtFindSalePerson As iTextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesPersonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarcodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalePrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowHideDiscountAdjustmentOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtTotalTax As iTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tsmHold As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScanQtyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents finditem As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Descp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Qty1 As xGridNumCol
    Friend WithEvents Rate As xGridNumCol
    Friend WithEvents Disc1 As xGridNumCol
    Friend WithEvents Amount1 As xGridNumCol
    Friend WithEvents DiscAmt1 As xGridNumCol
    Friend WithEvents NetAmount1 As xGridNumCol
    Friend WithEvents UserID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents brandid As xGridNumCol
    Friend WithEvents TaxPer As xGridNumCol
    Friend WithEvents TaxAmt As xGridNumCol
    Friend WithEvents DRemarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkNoHeader As System.Windows.Forms.CheckBox

End Class
