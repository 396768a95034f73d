<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTable
  Inherits System.Windows.Forms.UserControl

  'UserControl overrides dispose to clean up the component list.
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
    Me.txtFilter = New System.Windows.Forms.TextBox()
    Me.btnRef = New System.Windows.Forms.Button()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.grdTable = New System.Windows.Forms.DataGridView()
    Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.btnSelect = New System.Windows.Forms.Button()
    Me.txtRows = New System.Windows.Forms.TextBox()
    Me.rball = New System.Windows.Forms.RadioButton()
    Me.rb100 = New System.Windows.Forms.RadioButton()
    Me.btnSave = New System.Windows.Forms.Button()
    Me.grpOptions = New System.Windows.Forms.GroupBox()
    Me.chkAllowSave = New System.Windows.Forms.CheckBox()
    Me.showAllLabel = New System.Windows.Forms.ToolStripStatusLabel()
    Me.filterStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
    Me.dataSource = New System.Windows.Forms.BindingSource(Me.components)
    Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.txtTable = New System.Windows.Forms.TextBox()
    Me.cboGet = New System.Windows.Forms.ComboBox()
    Me.btnGet = New System.Windows.Forms.Button()
    Me.lstCols = New System.Windows.Forms.CheckedListBox()
    Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
    Me.lstTable = New System.Windows.Forms.ListBox()
    CType(Me.grdTable, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.ContextMenuStrip1.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.grpOptions.SuspendLayout()
    CType(Me.dataSource, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.StatusStrip1.SuspendLayout()
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer1.Panel1.SuspendLayout()
    Me.SplitContainer1.Panel2.SuspendLayout()
    Me.SplitContainer1.SuspendLayout()
    Me.SuspendLayout()
    '
    'txtFilter
    '
    Me.txtFilter.Location = New System.Drawing.Point(57, 62)
    Me.txtFilter.Name = "txtFilter"
    Me.txtFilter.Size = New System.Drawing.Size(183, 20)
    Me.txtFilter.TabIndex = 11
    '
    'btnRef
    '
    Me.btnRef.Location = New System.Drawing.Point(179, 88)
    Me.btnRef.Name = "btnRef"
    Me.btnRef.Size = New System.Drawing.Size(61, 23)
    Me.btnRef.TabIndex = 9
    Me.btnRef.Text = "Refresh"
    Me.btnRef.UseVisualStyleBackColor = True
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(22, 64)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(29, 13)
    Me.Label3.TabIndex = 10
    Me.Label3.Text = "Filter"
    '
    'grdTable
    '
    Me.grdTable.AllowUserToAddRows = False
    Me.grdTable.AllowUserToDeleteRows = False
    Me.grdTable.AllowUserToOrderColumns = True
    Me.grdTable.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grdTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.grdTable.ContextMenuStrip = Me.ContextMenuStrip1
    Me.grdTable.Location = New System.Drawing.Point(279, 22)
    Me.grdTable.Name = "grdTable"
    Me.grdTable.ReadOnly = True
    Me.grdTable.Size = New System.Drawing.Size(587, 440)
    Me.grdTable.TabIndex = 8
    '
    'ContextMenuStrip1
    '
    Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.ExportToExcelToolStripMenuItem, Me.ToolStripSeparator1, Me.PrintToolStripMenuItem})
    Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
    Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 98)
    '
    'CopyToolStripMenuItem
    '
    Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
    Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
    Me.CopyToolStripMenuItem.Text = "Copy"
    '
    'ExportToExcelToolStripMenuItem
    '
    Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
    Me.ExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
    Me.ExportToExcelToolStripMenuItem.Text = "Export to Excel"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(147, 6)
    '
    'PrintToolStripMenuItem
    '
    Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
    Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
    Me.PrintToolStripMenuItem.Text = "Print"
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.Add(Me.btnSelect)
    Me.GroupBox1.Controls.Add(Me.txtRows)
    Me.GroupBox1.Controls.Add(Me.txtFilter)
    Me.GroupBox1.Controls.Add(Me.Label3)
    Me.GroupBox1.Controls.Add(Me.btnRef)
    Me.GroupBox1.Controls.Add(Me.rball)
    Me.GroupBox1.Controls.Add(Me.rb100)
    Me.GroupBox1.Location = New System.Drawing.Point(16, 270)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(252, 124)
    Me.GroupBox1.TabIndex = 13
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Rows"
    '
    'btnSelect
    '
    Me.btnSelect.Location = New System.Drawing.Point(193, 13)
    Me.btnSelect.Name = "btnSelect"
    Me.btnSelect.Size = New System.Drawing.Size(53, 23)
    Me.btnSelect.TabIndex = 13
    Me.btnSelect.Text = "ALL"
    Me.btnSelect.UseVisualStyleBackColor = True
    '
    'txtRows
    '
    Me.txtRows.Location = New System.Drawing.Point(73, 18)
    Me.txtRows.Name = "txtRows"
    Me.txtRows.Size = New System.Drawing.Size(44, 20)
    Me.txtRows.TabIndex = 12
    Me.txtRows.Text = "50"
    '
    'rball
    '
    Me.rball.AutoSize = True
    Me.rball.Location = New System.Drawing.Point(25, 39)
    Me.rball.Name = "rball"
    Me.rball.Size = New System.Drawing.Size(66, 17)
    Me.rball.TabIndex = 2
    Me.rball.Text = "All Rows"
    Me.rball.UseVisualStyleBackColor = True
    '
    'rb100
    '
    Me.rb100.AutoSize = True
    Me.rb100.Checked = True
    Me.rb100.Location = New System.Drawing.Point(25, 19)
    Me.rb100.Name = "rb100"
    Me.rb100.Size = New System.Drawing.Size(44, 17)
    Me.rb100.TabIndex = 0
    Me.rb100.TabStop = True
    Me.rb100.Text = "Top"
    Me.rb100.UseVisualStyleBackColor = True
    '
    'btnSave
    '
    Me.btnSave.Enabled = False
    Me.btnSave.Location = New System.Drawing.Point(193, 20)
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Size = New System.Drawing.Size(45, 23)
    Me.btnSave.TabIndex = 8
    Me.btnSave.Text = "Save"
    Me.btnSave.UseVisualStyleBackColor = True
    '
    'grpOptions
    '
    Me.grpOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.grpOptions.Controls.Add(Me.btnSave)
    Me.grpOptions.Controls.Add(Me.chkAllowSave)
    Me.grpOptions.Location = New System.Drawing.Point(16, 400)
    Me.grpOptions.Name = "grpOptions"
    Me.grpOptions.Size = New System.Drawing.Size(252, 62)
    Me.grpOptions.TabIndex = 14
    Me.grpOptions.TabStop = False
    Me.grpOptions.Text = "Options"
    '
    'chkAllowSave
    '
    Me.chkAllowSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.chkAllowSave.AutoSize = True
    Me.chkAllowSave.Location = New System.Drawing.Point(25, 24)
    Me.chkAllowSave.Name = "chkAllowSave"
    Me.chkAllowSave.Size = New System.Drawing.Size(86, 17)
    Me.chkAllowSave.TabIndex = 7
    Me.chkAllowSave.Text = "Allow Editing"
    Me.chkAllowSave.UseVisualStyleBackColor = True
    '
    'showAllLabel
    '
    Me.showAllLabel.IsLink = True
    Me.showAllLabel.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
    Me.showAllLabel.Name = "showAllLabel"
    Me.showAllLabel.Size = New System.Drawing.Size(53, 17)
    Me.showAllLabel.Text = "Show &All"
    Me.showAllLabel.Visible = False
    '
    'filterStatusLabel
    '
    Me.filterStatusLabel.Name = "filterStatusLabel"
    Me.filterStatusLabel.Size = New System.Drawing.Size(0, 17)
    '
    'StatusStrip1
    '
    Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.filterStatusLabel, Me.showAllLabel})
    Me.StatusStrip1.Location = New System.Drawing.Point(0, 474)
    Me.StatusStrip1.Name = "StatusStrip1"
    Me.StatusStrip1.Size = New System.Drawing.Size(882, 22)
    Me.StatusStrip1.TabIndex = 12
    Me.StatusStrip1.Text = "StatusStrip1"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(276, 6)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(30, 13)
    Me.Label2.TabIndex = 11
    Me.Label2.Text = "Data"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(13, 6)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(34, 13)
    Me.Label1.TabIndex = 9
    Me.Label1.Text = "Table"
    '
    'txtTable
    '
    Me.txtTable.Location = New System.Drawing.Point(16, 22)
    Me.txtTable.Name = "txtTable"
    Me.txtTable.Size = New System.Drawing.Size(150, 20)
    Me.txtTable.TabIndex = 15
    '
    'cboGet
    '
    Me.cboGet.FormattingEnabled = True
    Me.cboGet.Location = New System.Drawing.Point(172, 22)
    Me.cboGet.Name = "cboGet"
    Me.cboGet.Size = New System.Drawing.Size(58, 21)
    Me.cboGet.TabIndex = 16
    '
    'btnGet
    '
    Me.btnGet.Location = New System.Drawing.Point(236, 19)
    Me.btnGet.Name = "btnGet"
    Me.btnGet.Size = New System.Drawing.Size(32, 23)
    Me.btnGet.TabIndex = 17
    Me.btnGet.Text = "Get"
    Me.btnGet.UseVisualStyleBackColor = True
    '
    'lstCols
    '
    Me.lstCols.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lstCols.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.lstCols.FormattingEnabled = True
    Me.lstCols.Location = New System.Drawing.Point(3, 3)
    Me.lstCols.Name = "lstCols"
    Me.lstCols.Size = New System.Drawing.Size(247, 90)
    Me.lstCols.TabIndex = 19
    '
    'SplitContainer1
    '
    Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.SplitContainer1.Location = New System.Drawing.Point(16, 49)
    Me.SplitContainer1.Name = "SplitContainer1"
    Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
    '
    'SplitContainer1.Panel1
    '
    Me.SplitContainer1.Panel1.Controls.Add(Me.lstTable)
    '
    'SplitContainer1.Panel2
    '
    Me.SplitContainer1.Panel2.Controls.Add(Me.lstCols)
    Me.SplitContainer1.Size = New System.Drawing.Size(257, 215)
    Me.SplitContainer1.SplitterDistance = 113
    Me.SplitContainer1.TabIndex = 20
    '
    'lstTable
    '
    Me.lstTable.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lstTable.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.lstTable.FormattingEnabled = True
    Me.lstTable.Location = New System.Drawing.Point(3, 3)
    Me.lstTable.Name = "lstTable"
    Me.lstTable.Size = New System.Drawing.Size(247, 104)
    Me.lstTable.TabIndex = 10
    '
    'ucTable
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.SplitContainer1)
    Me.Controls.Add(Me.btnGet)
    Me.Controls.Add(Me.cboGet)
    Me.Controls.Add(Me.txtTable)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.grpOptions)
    Me.Controls.Add(Me.StatusStrip1)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.grdTable)
    Me.Name = "ucTable"
    Me.Size = New System.Drawing.Size(882, 496)
    CType(Me.grdTable, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ContextMenuStrip1.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.grpOptions.ResumeLayout(False)
    Me.grpOptions.PerformLayout()
    CType(Me.dataSource, System.ComponentModel.ISupportInitialize).EndInit()
    Me.StatusStrip1.ResumeLayout(False)
    Me.StatusStrip1.PerformLayout()
    Me.SplitContainer1.Panel1.ResumeLayout(False)
    Me.SplitContainer1.Panel2.ResumeLayout(False)
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainer1.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents txtFilter As System.Windows.Forms.TextBox
  Friend WithEvents btnRef As System.Windows.Forms.Button
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents grdTable As System.Windows.Forms.DataGridView
  Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ExportToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents rball As System.Windows.Forms.RadioButton
  Friend WithEvents rb100 As System.Windows.Forms.RadioButton
  Friend WithEvents btnSave As System.Windows.Forms.Button
  Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
  Friend WithEvents chkAllowSave As System.Windows.Forms.CheckBox
  Friend WithEvents showAllLabel As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents filterStatusLabel As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents dataSource As System.Windows.Forms.BindingSource
  Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents txtTable As System.Windows.Forms.TextBox
  Friend WithEvents cboGet As System.Windows.Forms.ComboBox
  Friend WithEvents btnGet As System.Windows.Forms.Button
  Friend WithEvents txtRows As System.Windows.Forms.TextBox
  Friend WithEvents lstCols As System.Windows.Forms.CheckedListBox
  Friend WithEvents btnSelect As System.Windows.Forms.Button
  Friend WithEvents SplitContainer1 As SplitContainer
  Friend WithEvents lstTable As ListBox
End Class
