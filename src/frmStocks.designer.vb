<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStocks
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
        Me.grdStock = New System.Windows.Forms.DataGridView()
        Me.btnRef = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTop = New NorvaRix.iTextBox()
        Me.txtDescp = New NorvaRix.iTextBox()
        Me.txtItemID = New NorvaRix.iTextBox()
        Dim Label5 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label4 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        CType(Me.grdStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(19, 53)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(60, 13)
        Label5.TabIndex = 32
        Label5.Text = "Description"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(19, 27)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(55, 13)
        Label4.TabIndex = 30
        Label4.Text = "Item Code"
        '
        'grdStock
        '
        Me.grdStock.AllowUserToAddRows = False
        Me.grdStock.AllowUserToDeleteRows = False
        Me.grdStock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdStock.Location = New System.Drawing.Point(22, 114)
        Me.grdStock.Name = "grdStock"
        Me.grdStock.ReadOnly = True
        Me.grdStock.Size = New System.Drawing.Size(656, 287)
        Me.grdStock.TabIndex = 34
        '
        'btnRef
        '
        Me.btnRef.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRef.Location = New System.Drawing.Point(603, 27)
        Me.btnRef.Name = "btnRef"
        Me.btnRef.Size = New System.Drawing.Size(75, 23)
        Me.btnRef.TabIndex = 35
        Me.btnRef.Text = "Refresh"
        Me.btnRef.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(19, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Result Set"
        '
        'txtTop
        '
        Me.txtTop.FormatNumber = True
        Me.txtTop.Location = New System.Drawing.Point(113, 76)
        Me.txtTop.Name = "txtTop"
        Me.txtTop.NavigationColumn = ""
        Me.txtTop.NavigationTable = ""
        Me.txtTop.NumericOnly = True
        Me.txtTop.Size = New System.Drawing.Size(78, 20)
        Me.txtTop.TabIndex = 36
        Me.txtTop.Text = "500"
        Me.txtTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTop.ToolTipText = ""
        Me.txtTop.UpperCase = False
        '
        'txtDescp
        '
        Me.txtDescp.FormatNumber = True
        Me.txtDescp.Location = New System.Drawing.Point(113, 50)
        Me.txtDescp.Name = "txtDescp"
        Me.txtDescp.NavigationColumn = ""
        Me.txtDescp.NavigationTable = ""
        Me.txtDescp.NumericOnly = False
        Me.txtDescp.Size = New System.Drawing.Size(197, 20)
        Me.txtDescp.TabIndex = 33
        Me.txtDescp.ToolTipText = ""
        Me.txtDescp.UpperCase = False
        '
        'txtItemID
        '
        Me.txtItemID.FormatNumber = True
        Me.txtItemID.Location = New System.Drawing.Point(113, 24)
        Me.txtItemID.Name = "txtItemID"
        Me.txtItemID.NavigationColumn = ""
        Me.txtItemID.NavigationTable = ""
        Me.txtItemID.NumericOnly = False
        Me.txtItemID.Size = New System.Drawing.Size(197, 20)
        Me.txtItemID.TabIndex = 31
        Me.txtItemID.ToolTipText = ""
        Me.txtItemID.UpperCase = False
        '
        'frmStocks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(701, 431)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtTop)
        Me.Controls.Add(Me.btnRef)
        Me.Controls.Add(Me.grdStock)
        Me.Controls.Add(Me.txtDescp)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.txtItemID)
        Me.Controls.Add(Label4)
        Me.Name = "frmStocks"
        Me.Text = "Stocks"
        CType(Me.grdStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDescp As iTextBox
    Friend WithEvents txtItemID As iTextBox
    Friend WithEvents grdStock As DataGridView
    Friend WithEvents btnRef As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents txtTop As iTextBox
End Class
