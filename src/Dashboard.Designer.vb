<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Dashboard
    Inherits System.Windows.Forms.UserControl

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.grdSales = New System.Windows.Forms.DataGridView()
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(560, 30)
        Me.lblTitle.Text = "Sales of the last 15 days"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdSales
        '
        Me.grdSales.AllowUserToAddRows = False
        Me.grdSales.AllowUserToDeleteRows = False
        Me.grdSales.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdSales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSales.Name = "grdSales"
        Me.grdSales.ReadOnly = True
        Me.grdSales.RowHeadersVisible = False
        Me.grdSales.TabIndex = 0
        '
        'Dashboard
        '
        Me.Controls.Add(Me.grdSales)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "Dashboard"
        Me.Size = New System.Drawing.Size(560, 340)
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents grdSales As System.Windows.Forms.DataGridView
End Class
