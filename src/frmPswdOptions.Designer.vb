<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPswdOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPswdOptions))
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtSpecial = New NorvaRix.iTextBox()
        Me.txtNumbers = New NorvaRix.iTextBox()
        Me.txtLower = New NorvaRix.iTextBox()
        Me.txtUpper = New NorvaRix.iTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtRem = New NorvaRix.iTextBox()
        Me.txtLock = New NorvaRix.iTextBox()
        Me.txtExpiry = New NorvaRix.iTextBox()
        Me.txtLength = New NorvaRix.iTextBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(235, 105)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(118, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "passwords remembered"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 105)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(137, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Enforced Password History:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(235, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(109, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "invalid logon attempts"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(131, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Account lockout threshold"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(19, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Maximum password age"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Minimum Password Length:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(279, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Special characters:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Lower characters:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Upper characters:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtSpecial)
        Me.GroupBox2.Controls.Add(Me.txtNumbers)
        Me.GroupBox2.Controls.Add(Me.txtLower)
        Me.GroupBox2.Controls.Add(Me.txtUpper)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 158)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(453, 92)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Password  complexity "
        '
        'txtSpecial
        '
        Me.txtSpecial.FormatNumber = False
        Me.txtSpecial.Location = New System.Drawing.Point(378, 54)
        Me.txtSpecial.Name = "txtSpecial"
        Me.txtSpecial.NavigationColumn = ""
        Me.txtSpecial.NavigationTable = ""
        Me.txtSpecial.NumericOnly = True
        Me.txtSpecial.Size = New System.Drawing.Size(61, 20)
        Me.txtSpecial.TabIndex = 14
        Me.txtSpecial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSpecial.UpperCase = False
        '
        'txtNumbers
        '
        Me.txtNumbers.FormatNumber = False
        Me.txtNumbers.Location = New System.Drawing.Point(378, 29)
        Me.txtNumbers.Name = "txtNumbers"
        Me.txtNumbers.NavigationColumn = ""
        Me.txtNumbers.NavigationTable = ""
        Me.txtNumbers.NumericOnly = True
        Me.txtNumbers.Size = New System.Drawing.Size(61, 20)
        Me.txtNumbers.TabIndex = 13
        Me.txtNumbers.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNumbers.UpperCase = False
        '
        'txtLower
        '
        Me.txtLower.FormatNumber = False
        Me.txtLower.Location = New System.Drawing.Point(161, 54)
        Me.txtLower.Name = "txtLower"
        Me.txtLower.NavigationColumn = ""
        Me.txtLower.NavigationTable = ""
        Me.txtLower.NumericOnly = True
        Me.txtLower.Size = New System.Drawing.Size(61, 20)
        Me.txtLower.TabIndex = 12
        Me.txtLower.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLower.UpperCase = False
        '
        'txtUpper
        '
        Me.txtUpper.FormatNumber = False
        Me.txtUpper.Location = New System.Drawing.Point(161, 29)
        Me.txtUpper.Name = "txtUpper"
        Me.txtUpper.NavigationColumn = ""
        Me.txtUpper.NavigationTable = ""
        Me.txtUpper.NumericOnly = True
        Me.txtUpper.Size = New System.Drawing.Size(61, 20)
        Me.txtUpper.TabIndex = 11
        Me.txtUpper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtUpper.UpperCase = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(279, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Numbers:"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(389, 262)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(11, 262)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtRem)
        Me.GroupBox1.Controls.Add(Me.txtLock)
        Me.GroupBox1.Controls.Add(Me.txtExpiry)
        Me.GroupBox1.Controls.Add(Me.txtLength)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(453, 142)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Password Policy"
        '
        'txtRem
        '
        Me.txtRem.FormatNumber = True
        Me.txtRem.Location = New System.Drawing.Point(161, 102)
        Me.txtRem.Name = "txtRem"
        Me.txtRem.NavigationColumn = ""
        Me.txtRem.NavigationTable = ""
        Me.txtRem.NumericOnly = True
        Me.txtRem.Size = New System.Drawing.Size(61, 20)
        Me.txtRem.TabIndex = 13
        Me.txtRem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRem.UpperCase = False
        '
        'txtLock
        '
        Me.txtLock.FormatNumber = True
        Me.txtLock.Location = New System.Drawing.Point(161, 78)
        Me.txtLock.Name = "txtLock"
        Me.txtLock.NavigationColumn = ""
        Me.txtLock.NavigationTable = ""
        Me.txtLock.NumericOnly = True
        Me.txtLock.Size = New System.Drawing.Size(61, 20)
        Me.txtLock.TabIndex = 12
        Me.txtLock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLock.UpperCase = False
        '
        'txtExpiry
        '
        Me.txtExpiry.FormatNumber = True
        Me.txtExpiry.Location = New System.Drawing.Point(161, 53)
        Me.txtExpiry.Name = "txtExpiry"
        Me.txtExpiry.NavigationColumn = ""
        Me.txtExpiry.NavigationTable = ""
        Me.txtExpiry.NumericOnly = True
        Me.txtExpiry.Size = New System.Drawing.Size(61, 20)
        Me.txtExpiry.TabIndex = 11
        Me.txtExpiry.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtExpiry.UpperCase = False
        '
        'txtLength
        '
        Me.txtLength.FormatNumber = True
        Me.txtLength.Location = New System.Drawing.Point(161, 27)
        Me.txtLength.Name = "txtLength"
        Me.txtLength.NavigationColumn = ""
        Me.txtLength.NavigationTable = ""
        Me.txtLength.NumericOnly = True
        Me.txtLength.Size = New System.Drawing.Size(61, 20)
        Me.txtLength.TabIndex = 10
        Me.txtLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLength.UpperCase = False
        '
        'frmPswdOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(474, 295)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPswdOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Password Settings"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSpecial As NorvaRix.iTextBox
    Friend WithEvents txtNumbers As NorvaRix.iTextBox
    Friend WithEvents txtLower As NorvaRix.iTextBox
    Friend WithEvents txtUpper As NorvaRix.iTextBox
    Friend WithEvents txtRem As NorvaRix.iTextBox
    Friend WithEvents txtLock As NorvaRix.iTextBox
    Friend WithEvents txtExpiry As NorvaRix.iTextBox
    Friend WithEvents txtLength As NorvaRix.iTextBox
End Class
