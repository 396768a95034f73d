<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockMove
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockMove))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkScan = New System.Windows.Forms.CheckBox()
        Me.txtDocDate = New NorvaRix.iTextBox()
        Me.txtDocID = New NorvaRix.iTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtVendorID = New NorvaRix.iTextBox()
        Me.txtVendorName = New System.Windows.Forms.TextBox()
        Me.btnFindVendor = New System.Windows.Forms.Button()
        Me.lblVendor = New System.Windows.Forms.Label()
        Me.cboToLoc = New NorvaRix.iComboBox()
        Me.txtRemarks = New iTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblToLoc = New System.Windows.Forms.Label()
        Me.cboFromLoc = New NorvaRix.iComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboMvtId = New NorvaRix.iComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTotalAmt = New NorvaRix.iTextBox()
        Me.txtTotalQty = New NorvaRix.iTextBox()
        Me.grdDet = New NorvaRix.iDataGridView()
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.finditem = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Descp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qty1 = New NorvaRix.xGridNumCol()
        Me.Price = New NorvaRix.xGridNumCol()
        Me.Rate = New NorvaRix.xGridNumCol()
        Me.Amount1 = New NorvaRix.xGridNumCol()
        Me.Reference = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Remarks = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkScan)
        Me.GroupBox1.Controls.Add(Me.txtDocDate)
        Me.GroupBox1.Controls.Add(Me.txtDocID)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(187, 114)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Document"
        '
        'chkScan
        '
        Me.chkScan.AutoSize = True
        Me.chkScan.Location = New System.Drawing.Point(70, 81)
        Me.chkScan.Name = "chkScan"
        Me.chkScan.Size = New System.Drawing.Size(101, 17)
        Me.chkScan.TabIndex = 4
        Me.chkScan.Text = "Scanning Mode"
        Me.chkScan.UseVisualStyleBackColor = True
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "No."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Date"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtVendorID)
        Me.GroupBox2.Controls.Add(Me.txtVendorName)
        Me.GroupBox2.Controls.Add(Me.btnFindVendor)
        Me.GroupBox2.Controls.Add(Me.lblVendor)
        Me.GroupBox2.Controls.Add(Me.cboToLoc)
        Me.GroupBox2.Controls.Add(Me.txtRemarks)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblToLoc)
        Me.GroupBox2.Controls.Add(Me.cboFromLoc)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cboMvtId)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(205, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(656, 114)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'txtVendorID
        '
        Me.txtVendorID.FormatNumber = True
        Me.txtVendorID.Location = New System.Drawing.Point(117, 79)
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.NavigationColumn = ""
        Me.txtVendorID.NavigationTable = ""
        Me.txtVendorID.NumericOnly = False
        Me.txtVendorID.Size = New System.Drawing.Size(93, 20)
        Me.txtVendorID.TabIndex = 7
        Me.txtVendorID.ToolTipText = ""
        Me.txtVendorID.UpperCase = False
        '
        'txtVendorName
        '
        Me.txtVendorName.Location = New System.Drawing.Point(243, 79)
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.ReadOnly = True
        Me.txtVendorName.Size = New System.Drawing.Size(392, 20)
        Me.txtVendorName.TabIndex = 9
        '
        'btnFindVendor
        '
        Me.btnFindVendor.Image = My.Resources.Resources.find
        Me.btnFindVendor.Location = New System.Drawing.Point(211, 78)
        Me.btnFindVendor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnFindVendor.Name = "btnFindVendor"
        Me.btnFindVendor.Size = New System.Drawing.Size(25, 22)
        Me.btnFindVendor.TabIndex = 8
        Me.btnFindVendor.UseVisualStyleBackColor = True
        '
        'lblVendor
        '
        Me.lblVendor.AutoSize = True
        Me.lblVendor.Location = New System.Drawing.Point(11, 82)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(41, 13)
        Me.lblVendor.TabIndex = 6
        Me.lblVendor.Text = "Vendor"
        '
        'cboToLoc
        '
        Me.cboToLoc.DisplayMember = "LocID"
        Me.cboToLoc.FormattingEnabled = True
        Me.cboToLoc.Location = New System.Drawing.Point(431, 23)
        Me.cboToLoc.Name = "cboToLoc"
        Me.cboToLoc.Size = New System.Drawing.Size(204, 21)
        Me.cboToLoc.TabIndex = 3
        Me.cboToLoc.ToolTipText = ""
        Me.cboToLoc.ValueMember = "LocID"
        '
        'txtRemarks
        '
        Me.txtRemarks.FormatNumber = True
        Me.txtRemarks.Location = New System.Drawing.Point(431, 51)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.NavigationColumn = ""
        Me.txtRemarks.NavigationTable = ""
        Me.txtRemarks.NumericOnly = False
        Me.txtRemarks.Size = New System.Drawing.Size(204, 20)
        Me.txtRemarks.TabIndex = 11
        Me.txtRemarks.ToolTipText = ""
        Me.txtRemarks.UpperCase = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(341, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Remarks"
        '
        'lblToLoc
        '
        Me.lblToLoc.AutoSize = True
        Me.lblToLoc.Location = New System.Drawing.Point(341, 26)
        Me.lblToLoc.Name = "lblToLoc"
        Me.lblToLoc.Size = New System.Drawing.Size(64, 13)
        Me.lblToLoc.TabIndex = 2
        Me.lblToLoc.Text = "To Location"
        '
        'cboFromLoc
        '
        Me.cboFromLoc.DisplayMember = "LocID"
        Me.cboFromLoc.FormattingEnabled = True
        Me.cboFromLoc.Location = New System.Drawing.Point(117, 23)
        Me.cboFromLoc.Name = "cboFromLoc"
        Me.cboFromLoc.Size = New System.Drawing.Size(204, 21)
        Me.cboFromLoc.TabIndex = 1
        Me.cboFromLoc.ToolTipText = ""
        Me.cboFromLoc.ValueMember = "LocID"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Location"
        '
        'cboMvtId
        '
        Me.cboMvtId.DisplayMember = "Id"
        Me.cboMvtId.FormattingEnabled = True
        Me.cboMvtId.Location = New System.Drawing.Point(117, 52)
        Me.cboMvtId.Name = "cboMvtId"
        Me.cboMvtId.Size = New System.Drawing.Size(166, 21)
        Me.cboMvtId.TabIndex = 5
        Me.cboMvtId.ToolTipText = ""
        Me.cboMvtId.ValueMember = "Id"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Movement Type"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(662, 477)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(97, 30)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(765, 477)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 30)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label13.Location = New System.Drawing.Point(9, 476)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 16)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Total Qty."
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label9.Location = New System.Drawing.Point(182, 477)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 16)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Total Amount"
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotalAmt.BackColor = System.Drawing.SystemColors.GrayText
        Me.txtTotalAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAmt.Enabled = False
        Me.txtTotalAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAmt.ForeColor = System.Drawing.Color.White
        Me.txtTotalAmt.FormatNumber = True
        Me.txtTotalAmt.Location = New System.Drawing.Point(287, 474)
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.NavigationColumn = ""
        Me.txtTotalAmt.NavigationTable = ""
        Me.txtTotalAmt.NumericOnly = True
        Me.txtTotalAmt.ReadOnly = True
        Me.txtTotalAmt.Size = New System.Drawing.Size(99, 22)
        Me.txtTotalAmt.TabIndex = 6
        Me.txtTotalAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalAmt.ToolTipText = ""
        Me.txtTotalAmt.UpperCase = False
        '
        'txtTotalQty
        '
        Me.txtTotalQty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotalQty.BackColor = System.Drawing.SystemColors.GrayText
        Me.txtTotalQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalQty.Enabled = False
        Me.txtTotalQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalQty.ForeColor = System.Drawing.Color.White
        Me.txtTotalQty.FormatNumber = True
        Me.txtTotalQty.Location = New System.Drawing.Point(90, 474)
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.NavigationColumn = ""
        Me.txtTotalQty.NavigationTable = ""
        Me.txtTotalQty.NumericOnly = True
        Me.txtTotalQty.Size = New System.Drawing.Size(73, 22)
        Me.txtTotalQty.TabIndex = 4
        Me.txtTotalQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalQty.ToolTipText = ""
        Me.txtTotalQty.UpperCase = False
        '
        'grdDet
        '
        Me.grdDet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDet.ColumnHeadersHeight = 30
        Me.grdDet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemID, Me.finditem, Me.Descp, Me.Qty1, Me.Price, Me.Rate, Me.Amount1, Me.Reference, Me.Remarks})
        Me.grdDet.Location = New System.Drawing.Point(12, 145)
        Me.grdDet.Name = "grdDet"
        Me.grdDet.NextCellOnEnter = True
        Me.grdDet.RowHeadersWidth = 25
        Me.grdDet.Size = New System.Drawing.Size(849, 310)
        Me.grdDet.TabIndex = 2
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        Me.ItemID.HeaderText = "Barcode"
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
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Info
        Me.Descp.DefaultCellStyle = DataGridViewCellStyle4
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
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Qty1.DefaultCellStyle = DataGridViewCellStyle8
        Me.Qty1.HeaderText = "Qty."
        Me.Qty1.MaxInputLength = 0
        Me.Qty1.Name = "Qty1"
        Me.Qty1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Qty1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Qty1.Width = 50
        '
        'Price
        '
        Me.Price.AllowDateSep = False
        Me.Price.AllowDecimal = True
        Me.Price.AllowMinus = True
        Me.Price.DataPropertyName = "Price"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Price.DefaultCellStyle = DataGridViewCellStyle1
        Me.Price.HeaderText = "Retial Price"
        Me.Price.MaxInputLength = 0
        Me.Price.Name = "Price"
        Me.Price.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Price.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Price.Width = 70
        '
        'Rate
        '
        Me.Rate.AllowDateSep = False
        Me.Rate.AllowDecimal = True
        Me.Rate.AllowMinus = True
        Me.Rate.DataPropertyName = "Rate"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Rate.DefaultCellStyle = DataGridViewCellStyle2
        Me.Rate.HeaderText = "Cost Rate"
        Me.Rate.MaxInputLength = 0
        Me.Rate.Name = "Rate"
        Me.Rate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Rate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Rate.Width = 60
        '
        'Amount1
        '
        Me.Amount1.AllowDateSep = False
        Me.Amount1.AllowDecimal = True
        Me.Amount1.AllowMinus = True
        Me.Amount1.DataPropertyName = "Amount"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Info
        Me.Amount1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Amount1.HeaderText = "Cost Amount"
        Me.Amount1.MaxInputLength = 0
        Me.Amount1.Name = "Amount1"
        Me.Amount1.ReadOnly = True
        Me.Amount1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Amount1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Reference
        '
        Me.Reference.DataPropertyName = "Reference"
        Me.Reference.HeaderText = "Reference"
        Me.Reference.Name = "Reference"
        '
        'Remarks
        '
        Me.Remarks.DataPropertyName = "Remarks"
        Me.Remarks.HeaderText = "Remarks"
        Me.Remarks.Name = "Remarks"
        '
        'frmStockMove
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(873, 519)
        Me.Controls.Add(Me.txtTotalAmt)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTotalQty)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grdDet)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmStockMove"
        Me.Text = "Stock Movements"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.grdDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdDet As iDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDocDate As iTextBox
    Friend WithEvents txtDocID As iTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRemarks As iTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblToLoc As System.Windows.Forms.Label
    Friend WithEvents cboFromLoc As iComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboMvtId As iComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cboToLoc As iComboBox
    Friend WithEvents txtTotalQty As iTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmt As iTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents txtVendorID As iTextBox
    Friend WithEvents txtVendorName As System.Windows.Forms.TextBox
    Friend WithEvents btnFindVendor As System.Windows.Forms.Button
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents finditem As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Descp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Qty1 As xGridNumCol
    Friend WithEvents Price As xGridNumCol
    Friend WithEvents Rate As xGridNumCol
    Friend WithEvents Amount1 As xGridNumCol
    Friend WithEvents Reference As DataGridViewTextBoxColumn
    Friend WithEvents Remarks As DataGridViewTextBoxColumn
    Friend WithEvents chkScan As System.Windows.Forms.CheckBox
End Class
