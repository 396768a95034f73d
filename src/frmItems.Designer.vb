<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItems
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
        Dim SRateLabel As System.Windows.Forms.Label
        Dim DiscountPriceLabel As System.Windows.Forms.Label
        Dim UnitLabel As System.Windows.Forms.Label
        Dim ArticleNoLabel As System.Windows.Forms.Label
        Dim DepttLabel As System.Windows.Forms.Label
        Dim FMTITEMNOLabel As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmItems))
        Me.MFBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MFBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.btnTop100 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAll = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtFind = New System.Windows.Forms.ToolStripTextBox()
        Me.btnFind = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MFBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.ItemIDTextBox = New System.Windows.Forms.TextBox()
        Me.DescpTextBox = New System.Windows.Forms.TextBox()
        Me.SRateTextBox = New System.Windows.Forms.TextBox()
        Me.DiscountPriceTextBox = New System.Windows.Forms.TextBox()
        Me.UnitTextBox = New System.Windows.Forms.TextBox()
        Me.ArticleNoTextBox = New System.Windows.Forms.TextBox()
        Me.DepttTextBox = New System.Windows.Forms.TextBox()
        Me.FMTITEMNOTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonCalcPer = New System.Windows.Forms.Button()
        Me.FixedTaxTextBox = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TaxPerTextBox = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnAutoResize = New System.Windows.Forms.Button()
        Me.MFDataGridView = New NorvaRix.iDataGridView()
        ItemIDLabel = New System.Windows.Forms.Label()
        DescpLabel = New System.Windows.Forms.Label()
        SRateLabel = New System.Windows.Forms.Label()
        DiscountPriceLabel = New System.Windows.Forms.Label()
        UnitLabel = New System.Windows.Forms.Label()
        ArticleNoLabel = New System.Windows.Forms.Label()
        DepttLabel = New System.Windows.Forms.Label()
        FMTITEMNOLabel = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        CType(Me.MFBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MFBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MFBindingNavigator.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.MFDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ItemIDLabel
        '
        ItemIDLabel.AutoSize = True
        ItemIDLabel.Location = New System.Drawing.Point(23, 22)
        ItemIDLabel.Name = "ItemIDLabel"
        ItemIDLabel.Size = New System.Drawing.Size(50, 13)
        ItemIDLabel.TabIndex = 1
        ItemIDLabel.Text = "Barcode:"
        '
        'DescpLabel
        '
        DescpLabel.AutoSize = True
        DescpLabel.Location = New System.Drawing.Point(23, 48)
        DescpLabel.Name = "DescpLabel"
        DescpLabel.Size = New System.Drawing.Size(86, 13)
        DescpLabel.TabIndex = 3
        DescpLabel.Text = "Item Description:"
        '
        'SRateLabel
        '
        SRateLabel.AutoSize = True
        SRateLabel.Location = New System.Drawing.Point(23, 74)
        SRateLabel.Name = "SRateLabel"
        SRateLabel.Size = New System.Drawing.Size(68, 13)
        SRateLabel.TabIndex = 5
        SRateLabel.Text = "Selling Price:"
        '
        'DiscountPriceLabel
        '
        DiscountPriceLabel.AutoSize = True
        DiscountPriceLabel.Location = New System.Drawing.Point(23, 100)
        DiscountPriceLabel.Name = "DiscountPriceLabel"
        DiscountPriceLabel.Size = New System.Drawing.Size(61, 13)
        DiscountPriceLabel.TabIndex = 7
        DiscountPriceLabel.Text = "Disc. Price:"
        '
        'UnitLabel
        '
        UnitLabel.AutoSize = True
        UnitLabel.Location = New System.Drawing.Point(23, 126)
        UnitLabel.Name = "UnitLabel"
        UnitLabel.Size = New System.Drawing.Size(85, 13)
        UnitLabel.TabIndex = 9
        UnitLabel.Text = "Unit of Measure:"
        '
        'ArticleNoLabel
        '
        ArticleNoLabel.AutoSize = True
        ArticleNoLabel.Location = New System.Drawing.Point(23, 152)
        ArticleNoLabel.Name = "ArticleNoLabel"
        ArticleNoLabel.Size = New System.Drawing.Size(56, 13)
        ArticleNoLabel.TabIndex = 11
        ArticleNoLabel.Text = "Article No:"
        '
        'DepttLabel
        '
        DepttLabel.AutoSize = True
        DepttLabel.Location = New System.Drawing.Point(23, 178)
        DepttLabel.Name = "DepttLabel"
        DepttLabel.Size = New System.Drawing.Size(112, 13)
        DepttLabel.TabIndex = 13
        DepttLabel.Text = "Department/Category:"
        '
        'FMTITEMNOLabel
        '
        FMTITEMNOLabel.AutoSize = True
        FMTITEMNOLabel.Location = New System.Drawing.Point(23, 204)
        FMTITEMNOLabel.Name = "FMTITEMNOLabel"
        FMTITEMNOLabel.Size = New System.Drawing.Size(85, 13)
        FMTITEMNOLabel.TabIndex = 15
        FMTITEMNOLabel.Text = "DorroLor Item ID:"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(23, 230)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(71, 13)
        Label1.TabIndex = 17
        Label1.Text = "Tax Rate (%):"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(23, 256)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(56, 13)
        Label2.TabIndex = 20
        Label2.Text = "Fixed Tax:"
        '
        'MFBindingNavigator
        '
        Me.MFBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.MFBindingNavigator.BindingSource = Me.MFBindingSource
        Me.MFBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.MFBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.MFBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTop100, Me.ToolStripSeparator4, Me.btnAll, Me.ToolStripSeparator3, Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.txtFind, Me.btnFind, Me.ToolStripSeparator1, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.ToolStripSeparator2, Me.MFBindingNavigatorSaveItem})
        Me.MFBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.MFBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.MFBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.MFBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.MFBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.MFBindingNavigator.Name = "MFBindingNavigator"
        Me.MFBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.MFBindingNavigator.Size = New System.Drawing.Size(738, 25)
        Me.MFBindingNavigator.TabIndex = 0
        Me.MFBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(74, 22)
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
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(60, 22)
        Me.BindingNavigatorDeleteItem.Text = "Delete"
        '
        'btnTop100
        '
        Me.btnTop100.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnTop100.Image = CType(resources.GetObject("btnTop100.Image"), System.Drawing.Image)
        Me.btnTop100.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTop100.Name = "btnTop100"
        Me.btnTop100.Size = New System.Drawing.Size(51, 22)
        Me.btnTop100.Text = "Top 100"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnAll
        '
        Me.btnAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnAll.Image = CType(resources.GetObject("btnAll.Image"), System.Drawing.Image)
        Me.btnAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(57, 22)
        Me.btnAll.Text = "All Items"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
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
        Me.BindingNavigatorPositionItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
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
        'txtFind
        '
        Me.txtFind.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(100, 25)
        Me.txtFind.TextBox.MinimumSize = Me.txtFind.Size ' Mono sizes a tool strip text box to its text
        Me.txtFind.ToolTipText = "For finding text. Use % sign for wildcard sarch."
        '
        'btnFind
        '
        Me.btnFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFind.Image = Global.NorvaRix.My.Resources.Resources.find
        Me.btnFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(23, 22)
        Me.btnFind.Text = "Find"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'MFBindingNavigatorSaveItem
        '
        Me.MFBindingNavigatorSaveItem.Image = CType(resources.GetObject("MFBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.MFBindingNavigatorSaveItem.Name = "MFBindingNavigatorSaveItem"
        Me.MFBindingNavigatorSaveItem.Size = New System.Drawing.Size(51, 22)
        Me.MFBindingNavigatorSaveItem.Text = "Save"
        '
        'ItemIDTextBox
        '
        Me.ItemIDTextBox.Location = New System.Drawing.Point(154, 19)
        Me.ItemIDTextBox.Name = "ItemIDTextBox"
        Me.ItemIDTextBox.Size = New System.Drawing.Size(186, 20)
        Me.ItemIDTextBox.TabIndex = 2
        '
        'DescpTextBox
        '
        Me.DescpTextBox.Location = New System.Drawing.Point(154, 45)
        Me.DescpTextBox.Name = "DescpTextBox"
        Me.DescpTextBox.Size = New System.Drawing.Size(361, 20)
        Me.DescpTextBox.TabIndex = 4
        '
        'SRateTextBox
        '
        Me.SRateTextBox.Location = New System.Drawing.Point(154, 71)
        Me.SRateTextBox.Name = "SRateTextBox"
        Me.SRateTextBox.Size = New System.Drawing.Size(100, 20)
        Me.SRateTextBox.TabIndex = 6
        '
        'DiscountPriceTextBox
        '
        Me.DiscountPriceTextBox.Location = New System.Drawing.Point(154, 97)
        Me.DiscountPriceTextBox.Name = "DiscountPriceTextBox"
        Me.DiscountPriceTextBox.Size = New System.Drawing.Size(100, 20)
        Me.DiscountPriceTextBox.TabIndex = 8
        '
        'UnitTextBox
        '
        Me.UnitTextBox.Location = New System.Drawing.Point(154, 123)
        Me.UnitTextBox.Name = "UnitTextBox"
        Me.UnitTextBox.Size = New System.Drawing.Size(100, 20)
        Me.UnitTextBox.TabIndex = 10
        '
        'ArticleNoTextBox
        '
        Me.ArticleNoTextBox.Location = New System.Drawing.Point(154, 149)
        Me.ArticleNoTextBox.Name = "ArticleNoTextBox"
        Me.ArticleNoTextBox.Size = New System.Drawing.Size(229, 20)
        Me.ArticleNoTextBox.TabIndex = 12
        '
        'DepttTextBox
        '
        Me.DepttTextBox.Location = New System.Drawing.Point(154, 175)
        Me.DepttTextBox.Name = "DepttTextBox"
        Me.DepttTextBox.Size = New System.Drawing.Size(229, 20)
        Me.DepttTextBox.TabIndex = 14
        '
        'FMTITEMNOTextBox
        '
        Me.FMTITEMNOTextBox.Location = New System.Drawing.Point(154, 201)
        Me.FMTITEMNOTextBox.Name = "FMTITEMNOTextBox"
        Me.FMTITEMNOTextBox.Size = New System.Drawing.Size(186, 20)
        Me.FMTITEMNOTextBox.TabIndex = 16
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ButtonCalcPer)
        Me.GroupBox1.Controls.Add(Me.FixedTaxTextBox)
        Me.GroupBox1.Controls.Add(Label2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.TaxPerTextBox)
        Me.GroupBox1.Controls.Add(Label1)
        Me.GroupBox1.Controls.Add(Me.ItemIDTextBox)
        Me.GroupBox1.Controls.Add(ItemIDLabel)
        Me.GroupBox1.Controls.Add(Me.FMTITEMNOTextBox)
        Me.GroupBox1.Controls.Add(FMTITEMNOLabel)
        Me.GroupBox1.Controls.Add(DescpLabel)
        Me.GroupBox1.Controls.Add(Me.DepttTextBox)
        Me.GroupBox1.Controls.Add(Me.DescpTextBox)
        Me.GroupBox1.Controls.Add(DepttLabel)
        Me.GroupBox1.Controls.Add(SRateLabel)
        Me.GroupBox1.Controls.Add(Me.ArticleNoTextBox)
        Me.GroupBox1.Controls.Add(Me.SRateTextBox)
        Me.GroupBox1.Controls.Add(ArticleNoLabel)
        Me.GroupBox1.Controls.Add(DiscountPriceLabel)
        Me.GroupBox1.Controls.Add(Me.UnitTextBox)
        Me.GroupBox1.Controls.Add(Me.DiscountPriceTextBox)
        Me.GroupBox1.Controls.Add(UnitLabel)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(666, 319)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        '
        'ButtonCalcPer
        '
        Me.ButtonCalcPer.Location = New System.Drawing.Point(216, 251)
        Me.ButtonCalcPer.Name = "ButtonCalcPer"
        Me.ButtonCalcPer.Size = New System.Drawing.Size(92, 23)
        Me.ButtonCalcPer.TabIndex = 22
        Me.ButtonCalcPer.Text = "Calc Tax Per"
        Me.ButtonCalcPer.UseVisualStyleBackColor = True
        '
        'FixedTaxTextBox
        '
        Me.FixedTaxTextBox.Location = New System.Drawing.Point(154, 253)
        Me.FixedTaxTextBox.Name = "FixedTaxTextBox"
        Me.FixedTaxTextBox.Size = New System.Drawing.Size(56, 20)
        Me.FixedTaxTextBox.TabIndex = 21
        '
        'Button1
        '
        Me.Button1.Image = Global.NorvaRix.My.Resources.Resources.find
        Me.Button1.Location = New System.Drawing.Point(384, 174)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 22)
        Me.Button1.TabIndex = 19
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TaxPerTextBox
        '
        Me.TaxPerTextBox.Location = New System.Drawing.Point(154, 227)
        Me.TaxPerTextBox.Name = "TaxPerTextBox"
        Me.TaxPerTextBox.Size = New System.Drawing.Size(56, 20)
        Me.TaxPerTextBox.TabIndex = 18
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 41)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(715, 393)
        Me.TabControl1.TabIndex = 18
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(707, 367)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Entry"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.btnAutoResize)
        Me.TabPage2.Controls.Add(Me.MFDataGridView)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(707, 367)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Listing"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnAutoResize
        '
        Me.btnAutoResize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutoResize.Location = New System.Drawing.Point(561, 10)
        Me.btnAutoResize.Name = "btnAutoResize"
        Me.btnAutoResize.Size = New System.Drawing.Size(127, 23)
        Me.btnAutoResize.TabIndex = 1
        Me.btnAutoResize.Text = "Auto resize all columns"
        Me.btnAutoResize.UseVisualStyleBackColor = True
        '
        'MFDataGridView
        '
        Me.MFDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MFDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MFDataGridView.AllowUserToAddRows = False
        Me.MFDataGridView.Location = New System.Drawing.Point(22, 46)
        Me.MFDataGridView.Name = "MFDataGridView"
        Me.MFDataGridView.NextCellOnEnter = True
        Me.MFDataGridView.Size = New System.Drawing.Size(666, 296)
        Me.MFDataGridView.TabIndex = 0
        '
        'frmItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(738, 444)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MFBindingNavigator)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmItems"
        Me.Text = "Items"
        CType(Me.MFBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MFBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MFBindingNavigator.ResumeLayout(False)
        Me.MFBindingNavigator.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.MFDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MFBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MFBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MFBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ItemIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DescpTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SRateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DiscountPriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UnitTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ArticleNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DepttTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FMTITEMNOTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnFind As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents txtFind As ToolStripTextBox
    Friend WithEvents btnTop100 As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents btnAll As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents MFDataGridView As iDataGridView
    Friend WithEvents TaxPerTextBox As TextBox
    Friend WithEvents btnAutoResize As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents FixedTaxTextBox As TextBox
    Friend WithEvents ButtonCalcPer As Button
End Class
