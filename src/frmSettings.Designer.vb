<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnLogo = New System.Windows.Forms.LinkLabel()
        Me.btnBG = New System.Windows.Forms.LinkLabel()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.picBG = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnResetLogo = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.txtDecimals = New NorvaRix.iTextBox()
        Me.txtCompanyName = New NorvaRix.iTextBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDecimals)
        Me.GroupBox1.Controls.Add(Me.btnLogo)
        Me.GroupBox1.Controls.Add(Me.btnBG)
        Me.GroupBox1.Controls.Add(Me.picLogo)
        Me.GroupBox1.Controls.Add(Me.picBG)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCompanyName)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(654, 402)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Setup"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(362, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Decimals"
        '
        'btnLogo
        '
        Me.btnLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLogo.AutoSize = True
        Me.btnLogo.Location = New System.Drawing.Point(455, 32)
        Me.btnLogo.Name = "btnLogo"
        Me.btnLogo.Size = New System.Drawing.Size(31, 13)
        Me.btnLogo.TabIndex = 7
        Me.btnLogo.TabStop = True
        Me.btnLogo.Text = "Logo"
        '
        'btnBG
        '
        Me.btnBG.AutoSize = True
        Me.btnBG.Location = New System.Drawing.Point(34, 84)
        Me.btnBG.Name = "btnBG"
        Me.btnBG.Size = New System.Drawing.Size(144, 13)
        Me.btnBG.TabIndex = 6
        Me.btnBG.TabStop = True
        Me.btnBG.Text = "Desktop Background Picture"
        '
        'picLogo
        '
        Me.picLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picLogo.Location = New System.Drawing.Point(458, 48)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(120, 96)
        Me.picLogo.TabIndex = 5
        Me.picLogo.TabStop = False
        '
        'picBG
        '
        Me.picBG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBG.Location = New System.Drawing.Point(34, 103)
        Me.picBG.Name = "picBG"
        Me.picBG.Size = New System.Drawing.Size(408, 273)
        Me.picBG.TabIndex = 3
        Me.picBG.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Company Name"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(25, 439)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(604, 439)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnResetLogo
        '
        Me.btnResetLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnResetLogo.Location = New System.Drawing.Point(106, 439)
        Me.btnResetLogo.Name = "btnResetLogo"
        Me.btnResetLogo.Size = New System.Drawing.Size(75, 23)
        Me.btnResetLogo.TabIndex = 3
        Me.btnResetLogo.Text = "Reset Logo"
        Me.btnResetLogo.UseVisualStyleBackColor = True
        '
        'txtDecimals
        '
        Me.txtDecimals.FormatNumber = True
        Me.txtDecimals.Location = New System.Drawing.Point(365, 48)
        Me.txtDecimals.Name = "txtDecimals"
        Me.txtDecimals.NavigationColumn = ""
        Me.txtDecimals.NavigationTable = ""
        Me.txtDecimals.NumericOnly = True
        Me.txtDecimals.Size = New System.Drawing.Size(77, 20)
        Me.txtDecimals.TabIndex = 8
        Me.txtDecimals.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDecimals.ToolTipText = ""
        Me.txtDecimals.UpperCase = False
        '
        'txtCompanyName
        '
        Me.txtCompanyName.FormatNumber = True
        Me.txtCompanyName.Location = New System.Drawing.Point(31, 48)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.NavigationColumn = ""
        Me.txtCompanyName.NavigationTable = ""
        Me.txtCompanyName.NumericOnly = False
        Me.txtCompanyName.Size = New System.Drawing.Size(316, 20)
        Me.txtCompanyName.TabIndex = 0
        Me.txtCompanyName.ToolTipText = ""
        Me.txtCompanyName.UpperCase = False
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 476)
        Me.Controls.Add(Me.btnResetLogo)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSettings"
        Me.Text = "Company Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnSave As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents txtCompanyName As iTextBox
    Friend WithEvents btnLogo As LinkLabel
    Friend WithEvents btnBG As LinkLabel
    Friend WithEvents picLogo As PictureBox
    Friend WithEvents picBG As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Label2 As Label
    Friend WithEvents txtDecimals As iTextBox
    Friend WithEvents btnResetLogo As Button
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
End Class
