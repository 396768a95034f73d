<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvance))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDate = New NorvaRix.iTextBox()
        Me.txtSlipNo = New NorvaRix.iTextBox()
        Me.cboModeOfPayment = New NorvaRix.iComboBox()
        Me.txtRemarks = New NorvaRix.iTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtApproval = New NorvaRix.iTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAmount = New NorvaRix.iTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPhone = New NorvaRix.iTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPerson = New NorvaRix.iTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSalMan = New NorvaRix.iTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRefNo = New NorvaRix.iTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDate)
        Me.GroupBox1.Controls.Add(Me.txtSlipNo)
        Me.GroupBox1.Controls.Add(Me.cboModeOfPayment)
        Me.GroupBox1.Controls.Add(Me.txtRemarks)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtApproval)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtAmount)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtPhone)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtPerson)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtSalMan)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtRefNo)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(557, 285)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'txtDate
        '
        Me.txtDate.BackColor = System.Drawing.SystemColors.GrayText
        Me.txtDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDate.Enabled = False
        Me.txtDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate.ForeColor = System.Drawing.Color.White
        Me.txtDate.FormatNumber = True
        Me.txtDate.Location = New System.Drawing.Point(115, 67)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.NavigationColumn = ""
        Me.txtDate.NavigationTable = ""
        Me.txtDate.NumericOnly = True
        Me.txtDate.Size = New System.Drawing.Size(100, 22)
        Me.txtDate.TabIndex = 5
        Me.txtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDate.ToolTipText = ""
        Me.txtDate.UpperCase = False
        '
        'txtSlipNo
        '
        Me.txtSlipNo.BackColor = System.Drawing.SystemColors.GrayText
        Me.txtSlipNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSlipNo.Enabled = False
        Me.txtSlipNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlipNo.ForeColor = System.Drawing.Color.White
        Me.txtSlipNo.FormatNumber = True
        Me.txtSlipNo.Location = New System.Drawing.Point(115, 16)
        Me.txtSlipNo.Name = "txtSlipNo"
        Me.txtSlipNo.NavigationColumn = ""
        Me.txtSlipNo.NavigationTable = ""
        Me.txtSlipNo.NumericOnly = True
        Me.txtSlipNo.Size = New System.Drawing.Size(100, 22)
        Me.txtSlipNo.TabIndex = 1
        Me.txtSlipNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSlipNo.ToolTipText = ""
        Me.txtSlipNo.UpperCase = False
        '
        'cboModeOfPayment
        '
        Me.cboModeOfPayment.FormattingEnabled = True
        Me.cboModeOfPayment.Location = New System.Drawing.Point(115, 198)
        Me.cboModeOfPayment.Name = "cboModeOfPayment"
        Me.cboModeOfPayment.Size = New System.Drawing.Size(161, 21)
        Me.cboModeOfPayment.TabIndex = 15
        Me.cboModeOfPayment.ToolTipText = ""
        '
        'txtRemarks
        '
        Me.txtRemarks.FormatNumber = True
        Me.txtRemarks.Location = New System.Drawing.Point(115, 251)
        Me.txtRemarks.MaxLength = 100
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.NavigationColumn = ""
        Me.txtRemarks.NavigationTable = ""
        Me.txtRemarks.NumericOnly = False
        Me.txtRemarks.Size = New System.Drawing.Size(421, 20)
        Me.txtRemarks.TabIndex = 19
        Me.txtRemarks.ToolTipText = ""
        Me.txtRemarks.UpperCase = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 254)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Remarks"
        '
        'txtApproval
        '
        Me.txtApproval.FormatNumber = True
        Me.txtApproval.Location = New System.Drawing.Point(115, 225)
        Me.txtApproval.MaxLength = 12
        Me.txtApproval.Name = "txtApproval"
        Me.txtApproval.NavigationColumn = ""
        Me.txtApproval.NavigationTable = ""
        Me.txtApproval.NumericOnly = False
        Me.txtApproval.Size = New System.Drawing.Size(100, 20)
        Me.txtApproval.TabIndex = 17
        Me.txtApproval.ToolTipText = ""
        Me.txtApproval.UpperCase = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 228)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Approval #"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(19, 202)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Payment Mode"
        '
        'txtAmount
        '
        Me.txtAmount.FormatNumber = True
        Me.txtAmount.Location = New System.Drawing.Point(115, 173)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.NavigationColumn = ""
        Me.txtAmount.NavigationTable = ""
        Me.txtAmount.NumericOnly = True
        Me.txtAmount.Size = New System.Drawing.Size(100, 20)
        Me.txtAmount.TabIndex = 13
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmount.ToolTipText = ""
        Me.txtAmount.UpperCase = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 176)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Amount"
        '
        'txtPhone
        '
        Me.txtPhone.FormatNumber = True
        Me.txtPhone.Location = New System.Drawing.Point(115, 147)
        Me.txtPhone.MaxLength = 14
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.NavigationColumn = ""
        Me.txtPhone.NavigationTable = ""
        Me.txtPhone.NumericOnly = False
        Me.txtPhone.Size = New System.Drawing.Size(186, 20)
        Me.txtPhone.TabIndex = 11
        Me.txtPhone.ToolTipText = ""
        Me.txtPhone.UpperCase = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(19, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Phone Number"
        '
        'txtPerson
        '
        Me.txtPerson.FormatNumber = True
        Me.txtPerson.Location = New System.Drawing.Point(115, 121)
        Me.txtPerson.MaxLength = 40
        Me.txtPerson.Name = "txtPerson"
        Me.txtPerson.NavigationColumn = ""
        Me.txtPerson.NavigationTable = ""
        Me.txtPerson.NumericOnly = False
        Me.txtPerson.Size = New System.Drawing.Size(280, 20)
        Me.txtPerson.TabIndex = 9
        Me.txtPerson.ToolTipText = ""
        Me.txtPerson.UpperCase = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Customer Name:"
        '
        'txtSalMan
        '
        Me.txtSalMan.FormatNumber = True
        Me.txtSalMan.Location = New System.Drawing.Point(115, 95)
        Me.txtSalMan.MaxLength = 20
        Me.txtSalMan.Name = "txtSalMan"
        Me.txtSalMan.NavigationColumn = ""
        Me.txtSalMan.NavigationTable = ""
        Me.txtSalMan.NumericOnly = False
        Me.txtSalMan.Size = New System.Drawing.Size(280, 20)
        Me.txtSalMan.TabIndex = 7
        Me.txtSalMan.ToolTipText = ""
        Me.txtSalMan.UpperCase = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Sales Person"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Date"
        '
        'txtRefNo
        '
        Me.txtRefNo.FormatNumber = True
        Me.txtRefNo.Location = New System.Drawing.Point(115, 43)
        Me.txtRefNo.MaxLength = 10
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.NavigationColumn = ""
        Me.txtRefNo.NavigationTable = ""
        Me.txtRefNo.NumericOnly = False
        Me.txtRefNo.Size = New System.Drawing.Size(146, 20)
        Me.txtRefNo.TabIndex = 3
        Me.txtRefNo.ToolTipText = ""
        Me.txtRefNo.UpperCase = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Reference No."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Slip No."
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(12, 303)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save && Print"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(494, 303)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmAdvance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(581, 337)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAdvance"
        Me.Text = "Advances"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtRemarks As iTextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtApproval As iTextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtAmount As iTextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtPhone As iTextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtPerson As iTextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtSalMan As iTextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtRefNo As iTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cboModeOfPayment As iComboBox
    Friend WithEvents btnSave As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents txtDate As iTextBox
    Friend WithEvents txtSlipNo As iTextBox
End Class
