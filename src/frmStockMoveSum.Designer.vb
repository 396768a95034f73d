<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockMoveSum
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
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkNoZ = New System.Windows.Forms.CheckBox()
        Me.cboFromLoc = New NorvaRix.iComboBox()
        Me.txtDept = New NorvaRix.iTextBox()
        Me.txtArticle = New NorvaRix.iTextBox()
        Me.txtDescp = New NorvaRix.iTextBox()
        Me.txtBarcode = New NorvaRix.iTextBox()
        Me.chkSum = New System.Windows.Forms.CheckBox()
        Me.dtpTDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpFDate = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(481, 277)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 18
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.Location = New System.Drawing.Point(18, 277)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(75, 23)
        Me.btnPrev.TabIndex = 17
        Me.btnPrev.Text = "Preview"
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Deptt."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Article No."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Item Name:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Barcode"
        '
        'btnFind
        '
        Me.btnFind.Image = My.Resources.Resources.find
        Me.btnFind.Location = New System.Drawing.Point(263, 63)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(25, 22)
        Me.btnFind.TabIndex = 6
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 174)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Location"
        '
        'chkNoZ
        '
        Me.chkNoZ.AutoSize = True
        Me.chkNoZ.Enabled = False
        Me.chkNoZ.Location = New System.Drawing.Point(100, 216)
        Me.chkNoZ.Name = "chkNoZ"
        Me.chkNoZ.Size = New System.Drawing.Size(150, 17)
        Me.chkNoZ.TabIndex = 16
        Me.chkNoZ.Text = "Don't display zero balance"
        Me.chkNoZ.UseVisualStyleBackColor = True
        '
        'cboFromLoc
        '
        Me.cboFromLoc.DisplayMember = "LocID"
        Me.cboFromLoc.FormattingEnabled = True
        Me.cboFromLoc.Location = New System.Drawing.Point(100, 168)
        Me.cboFromLoc.Name = "cboFromLoc"
        Me.cboFromLoc.Size = New System.Drawing.Size(204, 21)
        Me.cboFromLoc.TabIndex = 14
        Me.cboFromLoc.ToolTipText = ""
        Me.cboFromLoc.ValueMember = "LocID"
        '
        'txtDept
        '
        Me.txtDept.FormatNumber = True
        Me.txtDept.Location = New System.Drawing.Point(100, 142)
        Me.txtDept.Name = "txtDept"
        Me.txtDept.NavigationColumn = ""
        Me.txtDept.NavigationTable = ""
        Me.txtDept.NumericOnly = False
        Me.txtDept.Size = New System.Drawing.Size(204, 20)
        Me.txtDept.TabIndex = 12
        Me.txtDept.ToolTipText = ""
        Me.txtDept.UpperCase = False
        '
        'txtArticle
        '
        Me.txtArticle.FormatNumber = True
        Me.txtArticle.Location = New System.Drawing.Point(100, 116)
        Me.txtArticle.Name = "txtArticle"
        Me.txtArticle.NavigationColumn = ""
        Me.txtArticle.NavigationTable = ""
        Me.txtArticle.NumericOnly = False
        Me.txtArticle.Size = New System.Drawing.Size(204, 20)
        Me.txtArticle.TabIndex = 10
        Me.txtArticle.ToolTipText = ""
        Me.txtArticle.UpperCase = False
        '
        'txtDescp
        '
        Me.txtDescp.FormatNumber = True
        Me.txtDescp.Location = New System.Drawing.Point(100, 90)
        Me.txtDescp.Name = "txtDescp"
        Me.txtDescp.NavigationColumn = ""
        Me.txtDescp.NavigationTable = ""
        Me.txtDescp.NumericOnly = False
        Me.txtDescp.Size = New System.Drawing.Size(329, 20)
        Me.txtDescp.TabIndex = 8
        Me.txtDescp.ToolTipText = ""
        Me.txtDescp.UpperCase = False
        '
        'txtBarcode
        '
        Me.txtBarcode.FormatNumber = True
        Me.txtBarcode.Location = New System.Drawing.Point(100, 64)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.NavigationColumn = ""
        Me.txtBarcode.NavigationTable = ""
        Me.txtBarcode.NumericOnly = False
        Me.txtBarcode.Size = New System.Drawing.Size(163, 20)
        Me.txtBarcode.TabIndex = 5
        Me.txtBarcode.ToolTipText = ""
        Me.txtBarcode.UpperCase = False
        '
        'chkSum
        '
        Me.chkSum.AutoSize = True
        Me.chkSum.Location = New System.Drawing.Point(100, 195)
        Me.chkSum.Name = "chkSum"
        Me.chkSum.Size = New System.Drawing.Size(121, 17)
        Me.chkSum.TabIndex = 15
        Me.chkSum.Text = "Summary with Value"
        Me.chkSum.UseVisualStyleBackColor = True
        '
        'dtpTDate
        '
        Me.dtpTDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTDate.Location = New System.Drawing.Point(100, 38)
        Me.dtpTDate.Name = "dtpTDate"
        Me.dtpTDate.Size = New System.Drawing.Size(99, 20)
        Me.dtpTDate.TabIndex = 3
        '
        'dtpFDate
        '
        Me.dtpFDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFDate.Location = New System.Drawing.Point(100, 12)
        Me.dtpFDate.Name = "dtpFDate"
        Me.dtpFDate.Size = New System.Drawing.Size(99, 20)
        Me.dtpFDate.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "To Date"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "From Date"
        '
        'frmStockMoveSum
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 315)
        Me.Controls.Add(Me.dtpTDate)
        Me.Controls.Add(Me.dtpFDate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkSum)
        Me.Controls.Add(Me.chkNoZ)
        Me.Controls.Add(Me.cboFromLoc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDept)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtArticle)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDescp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtBarcode)
        Me.Name = "frmStockMoveSum"
        Me.Text = "Stock Movement History"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnClose As Button
    Friend WithEvents btnPrev As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents txtDept As iTextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtArticle As iTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtDescp As iTextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtBarcode As iTextBox
    Friend WithEvents btnFind As Button
    Friend WithEvents cboFromLoc As iComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents chkNoZ As CheckBox
    Friend WithEvents chkSum As CheckBox
    Friend WithEvents dtpTDate As DateTimePicker
    Friend WithEvents dtpFDate As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
End Class
