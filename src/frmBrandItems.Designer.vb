<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBrandItems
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
        Dim ItemIDLabel As System.Windows.Forms.Label
        Dim DescpLabel As System.Windows.Forms.Label
        Dim UnitLabel As System.Windows.Forms.Label
        Dim ArticleNoLabel As System.Windows.Forms.Label
        Dim DepttLabel As System.Windows.Forms.Label
        Dim BrandIDLabel As System.Windows.Forms.Label
        Dim CommissionLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBrandItems))
        Me.BrandItemsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BrandItemsBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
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
        Me.BrandItemsBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.ItemIDTextBox = New System.Windows.Forms.TextBox()
        Me.DescpTextBox = New System.Windows.Forms.TextBox()
        Me.UnitTextBox = New System.Windows.Forms.TextBox()
        Me.ArticleNoTextBox = New System.Windows.Forms.TextBox()
        Me.DepttTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.CommissionTextBox = New System.Windows.Forms.TextBox()
        Me.cboBrandID = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grdBItems = New System.Windows.Forms.DataGridView()
        ItemIDLabel = New System.Windows.Forms.Label()
        DescpLabel = New System.Windows.Forms.Label()
        UnitLabel = New System.Windows.Forms.Label()
        ArticleNoLabel = New System.Windows.Forms.Label()
        DepttLabel = New System.Windows.Forms.Label()
        BrandIDLabel = New System.Windows.Forms.Label()
        CommissionLabel = New System.Windows.Forms.Label()
        CType(Me.BrandItemsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BrandItemsBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BrandItemsBindingNavigator.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.grdBItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ItemIDLabel
        '
        ItemIDLabel.AutoSize = True
        ItemIDLabel.Location = New System.Drawing.Point(31, 33)
        ItemIDLabel.Name = "ItemIDLabel"
        ItemIDLabel.Size = New System.Drawing.Size(44, 13)
        ItemIDLabel.TabIndex = 1
        ItemIDLabel.Text = "Item ID:"
        '
        'DescpLabel
        '
        DescpLabel.AutoSize = True
        DescpLabel.Location = New System.Drawing.Point(31, 59)
        DescpLabel.Name = "DescpLabel"
        DescpLabel.Size = New System.Drawing.Size(41, 13)
        DescpLabel.TabIndex = 3
        DescpLabel.Text = "Descp:"
        '
        'UnitLabel
        '
        UnitLabel.AutoSize = True
        UnitLabel.Location = New System.Drawing.Point(31, 85)
        UnitLabel.Name = "UnitLabel"
        UnitLabel.Size = New System.Drawing.Size(29, 13)
        UnitLabel.TabIndex = 5
        UnitLabel.Text = "Unit:"
        '
        'ArticleNoLabel
        '
        ArticleNoLabel.AutoSize = True
        ArticleNoLabel.Location = New System.Drawing.Point(31, 111)
        ArticleNoLabel.Name = "ArticleNoLabel"
        ArticleNoLabel.Size = New System.Drawing.Size(56, 13)
        ArticleNoLabel.TabIndex = 7
        ArticleNoLabel.Text = "Article No:"
        '
        'DepttLabel
        '
        DepttLabel.AutoSize = True
        DepttLabel.Location = New System.Drawing.Point(31, 137)
        DepttLabel.Name = "DepttLabel"
        DepttLabel.Size = New System.Drawing.Size(36, 13)
        DepttLabel.TabIndex = 9
        DepttLabel.Text = "Deptt:"
        '
        'BrandIDLabel
        '
        BrandIDLabel.AutoSize = True
        BrandIDLabel.Location = New System.Drawing.Point(31, 163)
        BrandIDLabel.Name = "BrandIDLabel"
        BrandIDLabel.Size = New System.Drawing.Size(52, 13)
        BrandIDLabel.TabIndex = 11
        BrandIDLabel.Text = "Brand ID:"
        '
        'CommissionLabel
        '
        CommissionLabel.AutoSize = True
        CommissionLabel.Location = New System.Drawing.Point(31, 190)
        CommissionLabel.Name = "CommissionLabel"
        CommissionLabel.Size = New System.Drawing.Size(65, 13)
        CommissionLabel.TabIndex = 12
        CommissionLabel.Text = "Commission:"
        '
        'BrandItemsBindingNavigator
        '
        Me.BrandItemsBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.BrandItemsBindingNavigator.BindingSource = Me.BrandItemsBindingSource
        Me.BrandItemsBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.BrandItemsBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.BrandItemsBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.BrandItemsBindingNavigatorSaveItem})
        Me.BrandItemsBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.BrandItemsBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BrandItemsBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BrandItemsBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BrandItemsBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BrandItemsBindingNavigator.Name = "BrandItemsBindingNavigator"
        Me.BrandItemsBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.BrandItemsBindingNavigator.Size = New System.Drawing.Size(747, 25)
        Me.BrandItemsBindingNavigator.TabIndex = 0
        Me.BrandItemsBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Add new"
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
        'BrandItemsBindingNavigatorSaveItem
        '
        Me.BrandItemsBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BrandItemsBindingNavigatorSaveItem.Image = CType(resources.GetObject("BrandItemsBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.BrandItemsBindingNavigatorSaveItem.Name = "BrandItemsBindingNavigatorSaveItem"
        Me.BrandItemsBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.BrandItemsBindingNavigatorSaveItem.Text = "Save Data"
        '
        'ItemIDTextBox
        '
        Me.ItemIDTextBox.Location = New System.Drawing.Point(138, 30)
        Me.ItemIDTextBox.Name = "ItemIDTextBox"
        Me.ItemIDTextBox.Size = New System.Drawing.Size(100, 20)
        Me.ItemIDTextBox.TabIndex = 2
        '
        'DescpTextBox
        '
        Me.DescpTextBox.Location = New System.Drawing.Point(138, 56)
        Me.DescpTextBox.Name = "DescpTextBox"
        Me.DescpTextBox.Size = New System.Drawing.Size(338, 20)
        Me.DescpTextBox.TabIndex = 4
        '
        'UnitTextBox
        '
        Me.UnitTextBox.Location = New System.Drawing.Point(138, 82)
        Me.UnitTextBox.Name = "UnitTextBox"
        Me.UnitTextBox.Size = New System.Drawing.Size(100, 20)
        Me.UnitTextBox.TabIndex = 6
        '
        'ArticleNoTextBox
        '
        Me.ArticleNoTextBox.Location = New System.Drawing.Point(138, 108)
        Me.ArticleNoTextBox.Name = "ArticleNoTextBox"
        Me.ArticleNoTextBox.Size = New System.Drawing.Size(228, 20)
        Me.ArticleNoTextBox.TabIndex = 8
        '
        'DepttTextBox
        '
        Me.DepttTextBox.Location = New System.Drawing.Point(138, 134)
        Me.DepttTextBox.Name = "DepttTextBox"
        Me.DepttTextBox.Size = New System.Drawing.Size(228, 20)
        Me.DepttTextBox.TabIndex = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnFind)
        Me.GroupBox1.Controls.Add(CommissionLabel)
        Me.GroupBox1.Controls.Add(Me.CommissionTextBox)
        Me.GroupBox1.Controls.Add(Me.cboBrandID)
        Me.GroupBox1.Controls.Add(Me.ItemIDTextBox)
        Me.GroupBox1.Controls.Add(ItemIDLabel)
        Me.GroupBox1.Controls.Add(BrandIDLabel)
        Me.GroupBox1.Controls.Add(DescpLabel)
        Me.GroupBox1.Controls.Add(Me.DepttTextBox)
        Me.GroupBox1.Controls.Add(Me.DescpTextBox)
        Me.GroupBox1.Controls.Add(DepttLabel)
        Me.GroupBox1.Controls.Add(UnitLabel)
        Me.GroupBox1.Controls.Add(Me.ArticleNoTextBox)
        Me.GroupBox1.Controls.Add(Me.UnitTextBox)
        Me.GroupBox1.Controls.Add(ArticleNoLabel)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(672, 347)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        '
        'btnFind
        '
        Me.btnFind.Image = My.Resources.Resources.find
        Me.btnFind.Location = New System.Drawing.Point(239, 29)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(25, 22)
        Me.btnFind.TabIndex = 14
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'CommissionTextBox
        '
        Me.CommissionTextBox.Location = New System.Drawing.Point(138, 187)
        Me.CommissionTextBox.Name = "CommissionTextBox"
        Me.CommissionTextBox.Size = New System.Drawing.Size(100, 20)
        Me.CommissionTextBox.TabIndex = 13
        '
        'cboBrandID
        '
        Me.cboBrandID.FormattingEnabled = True
        Me.cboBrandID.Location = New System.Drawing.Point(138, 160)
        Me.cboBrandID.Name = "cboBrandID"
        Me.cboBrandID.Size = New System.Drawing.Size(308, 21)
        Me.cboBrandID.TabIndex = 12
        Me.cboBrandID.ValueMember = "BrandID"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 35)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(725, 414)
        Me.TabControl1.TabIndex = 14
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(717, 388)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Entry"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grdBItems)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(717, 388)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Listing"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grdBItems
        '
        Me.grdBItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBItems.AllowUserToAddRows = False
        Me.grdBItems.Location = New System.Drawing.Point(20, 23)
        Me.grdBItems.Name = "grdBItems"
        Me.grdBItems.Size = New System.Drawing.Size(675, 335)
        Me.grdBItems.TabIndex = 0
        '
        'frmBrandItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(747, 458)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.BrandItemsBindingNavigator)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBrandItems"
        Me.Text = "Brand Items"
        CType(Me.BrandItemsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BrandItemsBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BrandItemsBindingNavigator.ResumeLayout(False)
        Me.BrandItemsBindingNavigator.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.grdBItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BrandItemsBindingSource As BindingSource
    Friend WithEvents BrandItemsBindingNavigator As BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As ToolStripSeparator
    Friend WithEvents BrandItemsBindingNavigatorSaveItem As ToolStripButton
    Friend WithEvents ItemIDTextBox As TextBox
    Friend WithEvents DescpTextBox As TextBox
    Friend WithEvents UnitTextBox As TextBox
    Friend WithEvents ArticleNoTextBox As TextBox
    Friend WithEvents DepttTextBox As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cboBrandID As ComboBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents grdBItems As DataGridView
    Friend WithEvents CommissionTextBox As TextBox
    Friend WithEvents btnFind As Button
End Class
