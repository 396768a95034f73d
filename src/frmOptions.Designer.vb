<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim BranchIDLabel As System.Windows.Forms.Label
        Dim BranchNameLabel As System.Windows.Forms.Label
        Dim LOCATIONLabel As System.Windows.Forms.Label
        Dim TelephoneLabel As System.Windows.Forms.Label
        Dim CreditPolicyLabel As System.Windows.Forms.Label
        Dim DefaultDiscLabel As System.Windows.Forms.Label
        Dim NewDocIDLabel As System.Windows.Forms.Label
        Dim DefaultCustIDLabel As System.Windows.Forms.Label
        Dim CustPrefixLabel As System.Windows.Forms.Label
        Dim SalesTaxLabel As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim RegistrationNoLabel As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim UrlLabel As System.Windows.Forms.Label
        Dim BeginDateLabel As System.Windows.Forms.Label
        Dim DocIDLabel As System.Windows.Forms.Label
        Dim EndDateLabel As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.BranchIDTextBox = New System.Windows.Forms.TextBox()
        Me.BranchNameTextBox = New System.Windows.Forms.TextBox()
        Me.LOCATIONTextBox = New System.Windows.Forms.TextBox()
        Me.TelephoneTextBox = New System.Windows.Forms.TextBox()
        Me.CreditPolicyTextBox = New System.Windows.Forms.TextBox()
        Me.DefaultDiscTextBox = New System.Windows.Forms.TextBox()
        Me.NewDocIDTextBox = New System.Windows.Forms.TextBox()
        Me.DefaultCustIDTextBox = New System.Windows.Forms.TextBox()
        Me.CustPrefixTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.IDTextBox = New System.Windows.Forms.TextBox()
        Me.cboBackOffice = New NorvaRix.iComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkCItems = New System.Windows.Forms.CheckBox()
        Me.chkEnableRate = New System.Windows.Forms.CheckBox()
        Me.BeginDateDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.EndDateDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.DocIDTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.HeaderTextTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.FooterTextTextBox = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnLoadTemplate = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabCompany = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnResetLogo = New System.Windows.Forms.Button()
        Me.picBG = New System.Windows.Forms.PictureBox()
        Me.btnBG = New System.Windows.Forms.LinkLabel()
        Me.btnLogo = New System.Windows.Forms.LinkLabel()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDecimals = New NorvaRix.iTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCompanyName = New NorvaRix.iTextBox()
        Me.tabLoc = New System.Windows.Forms.TabPage()
        Me.tbDefaults = New System.Windows.Forms.TabPage()
        Me.tabHeaderFooter = New System.Windows.Forms.TabPage()
        Me.tabFBR = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtRestUrl = New System.Windows.Forms.TextBox()
        Me.chkFBR0 = New System.Windows.Forms.CheckBox()
        Me.txtPCT = New System.Windows.Forms.TextBox()
        Me.chkFBR = New System.Windows.Forms.CheckBox()
        Me.txtFBRPOSId = New System.Windows.Forms.TextBox()
        Me.txtFBRPOSCode = New System.Windows.Forms.TextBox()
        Me.RegistrationNoTextBox = New System.Windows.Forms.TextBox()
        Me.chkFixTax = New System.Windows.Forms.CheckBox()
        Me.SalesTaxTextBox = New System.Windows.Forms.TextBox()
        Me.tabPrint = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkAskPrint = New System.Windows.Forms.CheckBox()
        Me.chkConfirm = New System.Windows.Forms.CheckBox()
        Me.cboInvFormat = New System.Windows.Forms.ComboBox()
        Me.cboTSC = New System.Windows.Forms.ComboBox()
        Me.cboPrinter = New System.Windows.Forms.ComboBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        BranchIDLabel = New System.Windows.Forms.Label()
        BranchNameLabel = New System.Windows.Forms.Label()
        LOCATIONLabel = New System.Windows.Forms.Label()
        TelephoneLabel = New System.Windows.Forms.Label()
        CreditPolicyLabel = New System.Windows.Forms.Label()
        DefaultDiscLabel = New System.Windows.Forms.Label()
        NewDocIDLabel = New System.Windows.Forms.Label()
        DefaultCustIDLabel = New System.Windows.Forms.Label()
        CustPrefixLabel = New System.Windows.Forms.Label()
        SalesTaxLabel = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        RegistrationNoLabel = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        UrlLabel = New System.Windows.Forms.Label()
        BeginDateLabel = New System.Windows.Forms.Label()
        DocIDLabel = New System.Windows.Forms.Label()
        EndDateLabel = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabCompany.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picBG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabLoc.SuspendLayout()
        Me.tbDefaults.SuspendLayout()
        Me.tabHeaderFooter.SuspendLayout()
        Me.tabFBR.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.tabPrint.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'BranchIDLabel
        '
        BranchIDLabel.AutoSize = True
        BranchIDLabel.Location = New System.Drawing.Point(29, 35)
        BranchIDLabel.Name = "BranchIDLabel"
        BranchIDLabel.Size = New System.Drawing.Size(58, 13)
        BranchIDLabel.TabIndex = 0
        BranchIDLabel.Text = "Branch ID:"
        '
        'BranchNameLabel
        '
        BranchNameLabel.AutoSize = True
        BranchNameLabel.Location = New System.Drawing.Point(29, 61)
        BranchNameLabel.Name = "BranchNameLabel"
        BranchNameLabel.Size = New System.Drawing.Size(75, 13)
        BranchNameLabel.TabIndex = 2
        BranchNameLabel.Text = "Branch Name:"
        '
        'LOCATIONLabel
        '
        LOCATIONLabel.AutoSize = True
        LOCATIONLabel.Location = New System.Drawing.Point(29, 88)
        LOCATIONLabel.Name = "LOCATIONLabel"
        LOCATIONLabel.Size = New System.Drawing.Size(42, 13)
        LOCATIONLabel.TabIndex = 4
        LOCATIONLabel.Text = "Loc ID:"
        '
        'TelephoneLabel
        '
        TelephoneLabel.AutoSize = True
        TelephoneLabel.Location = New System.Drawing.Point(29, 114)
        TelephoneLabel.Name = "TelephoneLabel"
        TelephoneLabel.Size = New System.Drawing.Size(61, 13)
        TelephoneLabel.TabIndex = 6
        TelephoneLabel.Text = "Telephone:"
        '
        'CreditPolicyLabel
        '
        CreditPolicyLabel.AutoSize = True
        CreditPolicyLabel.Location = New System.Drawing.Point(29, 158)
        CreditPolicyLabel.Name = "CreditPolicyLabel"
        CreditPolicyLabel.Size = New System.Drawing.Size(88, 13)
        CreditPolicyLabel.TabIndex = 8
        CreditPolicyLabel.Text = "Credit Slip Policy:"
        '
        'DefaultDiscLabel
        '
        DefaultDiscLabel.AutoSize = True
        DefaultDiscLabel.Location = New System.Drawing.Point(29, 25)
        DefaultDiscLabel.Name = "DefaultDiscLabel"
        DefaultDiscLabel.Size = New System.Drawing.Size(68, 13)
        DefaultDiscLabel.TabIndex = 0
        DefaultDiscLabel.Text = "Default Disc:"
        '
        'NewDocIDLabel
        '
        NewDocIDLabel.AutoSize = True
        NewDocIDLabel.Location = New System.Drawing.Point(29, 51)
        NewDocIDLabel.Name = "NewDocIDLabel"
        NewDocIDLabel.Size = New System.Drawing.Size(84, 13)
        NewDocIDLabel.TabIndex = 2
        NewDocIDLabel.Text = "Minimum Bill No."
        '
        'DefaultCustIDLabel
        '
        DefaultCustIDLabel.AutoSize = True
        DefaultCustIDLabel.Location = New System.Drawing.Point(29, 80)
        DefaultCustIDLabel.Name = "DefaultCustIDLabel"
        DefaultCustIDLabel.Size = New System.Drawing.Size(82, 13)
        DefaultCustIDLabel.TabIndex = 4
        DefaultCustIDLabel.Text = "Default Cust ID:"
        '
        'CustPrefixLabel
        '
        CustPrefixLabel.AutoSize = True
        CustPrefixLabel.Location = New System.Drawing.Point(29, 107)
        CustPrefixLabel.Name = "CustPrefixLabel"
        CustPrefixLabel.Size = New System.Drawing.Size(83, 13)
        CustPrefixLabel.TabIndex = 6
        CustPrefixLabel.Text = "Customer Prefix:"
        '
        'SalesTaxLabel
        '
        SalesTaxLabel.AutoSize = True
        SalesTaxLabel.Location = New System.Drawing.Point(24, 29)
        SalesTaxLabel.Name = "SalesTaxLabel"
        SalesTaxLabel.Size = New System.Drawing.Size(57, 13)
        SalesTaxLabel.TabIndex = 25
        SalesTaxLabel.Text = "Sales Tax:"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(25, 134)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(56, 13)
        Label5.TabIndex = 37
        Label5.Text = "PCT Code"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(24, 82)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(65, 13)
        Label3.TabIndex = 30
        Label3.Text = "FBR POS Id"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(24, 108)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(81, 13)
        Label2.TabIndex = 32
        Label2.Text = "FBR POS Code"
        '
        'RegistrationNoLabel
        '
        RegistrationNoLabel.AutoSize = True
        RegistrationNoLabel.Location = New System.Drawing.Point(24, 56)
        RegistrationNoLabel.Name = "RegistrationNoLabel"
        RegistrationNoLabel.Size = New System.Drawing.Size(83, 13)
        RegistrationNoLabel.TabIndex = 28
        RegistrationNoLabel.Text = "Registration No:"
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.LightYellow
        Label6.Location = New System.Drawing.Point(139, 203)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(273, 35)
        Label6.TabIndex = 38
        Label6.Text = "By checking this, bill will not be saved if internet is not available or FBR Invo" & _
    "ice number not available."
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(31, 163)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(103, 13)
        Label4.TabIndex = 24
        Label4.Text = "TSC Installed Printer"
        '
        'UrlLabel
        '
        UrlLabel.AutoSize = True
        UrlLabel.Location = New System.Drawing.Point(31, 37)
        UrlLabel.Name = "UrlLabel"
        UrlLabel.Size = New System.Drawing.Size(96, 13)
        UrlLabel.TabIndex = 22
        UrlLabel.Text = "Invoice/Bill Printer:"
        '
        'BeginDateLabel
        '
        BeginDateLabel.AutoSize = True
        BeginDateLabel.Location = New System.Drawing.Point(423, 28)
        BeginDateLabel.Name = "BeginDateLabel"
        BeginDateLabel.Size = New System.Drawing.Size(63, 13)
        BeginDateLabel.TabIndex = 24
        BeginDateLabel.Text = "Begin Date:"
        '
        'DocIDLabel
        '
        DocIDLabel.AutoSize = True
        DocIDLabel.Location = New System.Drawing.Point(29, 132)
        DocIDLabel.Name = "DocIDLabel"
        DocIDLabel.Size = New System.Drawing.Size(100, 13)
        DocIDLabel.TabIndex = 28
        DocIDLabel.Text = "Earning Point Value"
        '
        'EndDateLabel
        '
        EndDateLabel.AutoSize = True
        EndDateLabel.Location = New System.Drawing.Point(423, 51)
        EndDateLabel.Name = "EndDateLabel"
        EndDateLabel.Size = New System.Drawing.Size(55, 13)
        EndDateLabel.TabIndex = 26
        EndDateLabel.Text = "End Date:"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Location = New System.Drawing.Point(24, 160)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(52, 13)
        Label9.TabIndex = 40
        Label9.Text = "REST Url"
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(31, 64)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(77, 13)
        Label10.TabIndex = 27
        Label10.Text = "Invoice Format"
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Location = New System.Drawing.Point(425, 163)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(100, 13)
        Label11.TabIndex = 29
        Label11.Text = "for Barcode Printing"
        '
        'BranchIDTextBox
        '
        Me.BranchIDTextBox.Location = New System.Drawing.Point(135, 32)
        Me.BranchIDTextBox.Name = "BranchIDTextBox"
        Me.BranchIDTextBox.Size = New System.Drawing.Size(53, 20)
        Me.BranchIDTextBox.TabIndex = 1
        '
        'BranchNameTextBox
        '
        Me.BranchNameTextBox.Location = New System.Drawing.Point(135, 58)
        Me.BranchNameTextBox.Name = "BranchNameTextBox"
        Me.BranchNameTextBox.Size = New System.Drawing.Size(200, 20)
        Me.BranchNameTextBox.TabIndex = 3
        '
        'LOCATIONTextBox
        '
        Me.LOCATIONTextBox.Location = New System.Drawing.Point(135, 85)
        Me.LOCATIONTextBox.Name = "LOCATIONTextBox"
        Me.LOCATIONTextBox.Size = New System.Drawing.Size(65, 20)
        Me.LOCATIONTextBox.TabIndex = 5
        '
        'TelephoneTextBox
        '
        Me.TelephoneTextBox.Location = New System.Drawing.Point(135, 111)
        Me.TelephoneTextBox.Name = "TelephoneTextBox"
        Me.TelephoneTextBox.Size = New System.Drawing.Size(200, 20)
        Me.TelephoneTextBox.TabIndex = 7
        '
        'CreditPolicyTextBox
        '
        Me.CreditPolicyTextBox.Location = New System.Drawing.Point(135, 155)
        Me.CreditPolicyTextBox.Name = "CreditPolicyTextBox"
        Me.CreditPolicyTextBox.Size = New System.Drawing.Size(65, 20)
        Me.CreditPolicyTextBox.TabIndex = 9
        '
        'DefaultDiscTextBox
        '
        Me.DefaultDiscTextBox.Location = New System.Drawing.Point(135, 22)
        Me.DefaultDiscTextBox.Name = "DefaultDiscTextBox"
        Me.DefaultDiscTextBox.Size = New System.Drawing.Size(65, 20)
        Me.DefaultDiscTextBox.TabIndex = 1
        '
        'NewDocIDTextBox
        '
        Me.NewDocIDTextBox.Location = New System.Drawing.Point(135, 48)
        Me.NewDocIDTextBox.Name = "NewDocIDTextBox"
        Me.NewDocIDTextBox.Size = New System.Drawing.Size(65, 20)
        Me.NewDocIDTextBox.TabIndex = 3
        '
        'DefaultCustIDTextBox
        '
        Me.DefaultCustIDTextBox.Location = New System.Drawing.Point(135, 77)
        Me.DefaultCustIDTextBox.Name = "DefaultCustIDTextBox"
        Me.DefaultCustIDTextBox.Size = New System.Drawing.Size(65, 20)
        Me.DefaultCustIDTextBox.TabIndex = 5
        '
        'CustPrefixTextBox
        '
        Me.CustPrefixTextBox.Location = New System.Drawing.Point(135, 104)
        Me.CustPrefixTextBox.Name = "CustPrefixTextBox"
        Me.CustPrefixTextBox.Size = New System.Drawing.Size(65, 20)
        Me.CustPrefixTextBox.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.IDTextBox)
        Me.GroupBox1.Controls.Add(Me.cboBackOffice)
        Me.GroupBox1.Controls.Add(Me.TelephoneTextBox)
        Me.GroupBox1.Controls.Add(TelephoneLabel)
        Me.GroupBox1.Controls.Add(BranchIDLabel)
        Me.GroupBox1.Controls.Add(Me.LOCATIONTextBox)
        Me.GroupBox1.Controls.Add(Me.BranchIDTextBox)
        Me.GroupBox1.Controls.Add(LOCATIONLabel)
        Me.GroupBox1.Controls.Add(BranchNameLabel)
        Me.GroupBox1.Controls.Add(Me.BranchNameTextBox)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(660, 246)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Location"
        '
        'IDTextBox
        '
        Me.IDTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IDTextBox.Enabled = False
        Me.IDTextBox.Location = New System.Drawing.Point(599, 19)
        Me.IDTextBox.Name = "IDTextBox"
        Me.IDTextBox.Size = New System.Drawing.Size(39, 20)
        Me.IDTextBox.TabIndex = 9
        '
        'cboBackOffice
        '
        Me.cboBackOffice.FormattingEnabled = True
        Me.cboBackOffice.Items.AddRange(New Object() {"DorroLor", "ACCPAC"})
        Me.cboBackOffice.Location = New System.Drawing.Point(214, 85)
        Me.cboBackOffice.Name = "cboBackOffice"
        Me.cboBackOffice.Size = New System.Drawing.Size(121, 21)
        Me.cboBackOffice.TabIndex = 8
        Me.cboBackOffice.ToolTipText = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkCItems)
        Me.GroupBox3.Controls.Add(Me.chkEnableRate)
        Me.GroupBox3.Controls.Add(Me.BeginDateDateTimePicker)
        Me.GroupBox3.Controls.Add(BeginDateLabel)
        Me.GroupBox3.Controls.Add(Me.EndDateDateTimePicker)
        Me.GroupBox3.Controls.Add(Me.DocIDTextBox)
        Me.GroupBox3.Controls.Add(DocIDLabel)
        Me.GroupBox3.Controls.Add(EndDateLabel)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.DefaultDiscTextBox)
        Me.GroupBox3.Controls.Add(Me.NewDocIDTextBox)
        Me.GroupBox3.Controls.Add(NewDocIDLabel)
        Me.GroupBox3.Controls.Add(DefaultDiscLabel)
        Me.GroupBox3.Controls.Add(CreditPolicyLabel)
        Me.GroupBox3.Controls.Add(Me.CreditPolicyTextBox)
        Me.GroupBox3.Controls.Add(Me.DefaultCustIDTextBox)
        Me.GroupBox3.Controls.Add(DefaultCustIDLabel)
        Me.GroupBox3.Controls.Add(Me.CustPrefixTextBox)
        Me.GroupBox3.Controls.Add(CustPrefixLabel)
        Me.GroupBox3.Location = New System.Drawing.Point(28, 23)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(661, 249)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Other Defaults"
        '
        'chkCItems
        '
        Me.chkCItems.AutoSize = True
        Me.chkCItems.Location = New System.Drawing.Point(135, 216)
        Me.chkCItems.Name = "chkCItems"
        Me.chkCItems.Size = New System.Drawing.Size(131, 17)
        Me.chkCItems.TabIndex = 36
        Me.chkCItems.Text = "Consolidated Bill Items"
        Me.chkCItems.UseVisualStyleBackColor = True
        '
        'chkEnableRate
        '
        Me.chkEnableRate.AutoSize = True
        Me.chkEnableRate.Location = New System.Drawing.Point(135, 193)
        Me.chkEnableRate.Name = "chkEnableRate"
        Me.chkEnableRate.Size = New System.Drawing.Size(167, 17)
        Me.chkEnableRate.TabIndex = 35
        Me.chkEnableRate.Text = "Enable Rate/Discount Editing"
        Me.chkEnableRate.UseVisualStyleBackColor = True
        '
        'BeginDateDateTimePicker
        '
        Me.BeginDateDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.BeginDateDateTimePicker.Location = New System.Drawing.Point(501, 22)
        Me.BeginDateDateTimePicker.Name = "BeginDateDateTimePicker"
        Me.BeginDateDateTimePicker.Size = New System.Drawing.Size(110, 20)
        Me.BeginDateDateTimePicker.TabIndex = 25
        '
        'EndDateDateTimePicker
        '
        Me.EndDateDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.EndDateDateTimePicker.Location = New System.Drawing.Point(501, 48)
        Me.EndDateDateTimePicker.Name = "EndDateDateTimePicker"
        Me.EndDateDateTimePicker.Size = New System.Drawing.Size(110, 20)
        Me.EndDateDateTimePicker.TabIndex = 27
        '
        'DocIDTextBox
        '
        Me.DocIDTextBox.Location = New System.Drawing.Point(135, 129)
        Me.DocIDTextBox.Name = "DocIDTextBox"
        Me.DocIDTextBox.Size = New System.Drawing.Size(110, 20)
        Me.DocIDTextBox.TabIndex = 29
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(208, 158)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "0 - for no refund."
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.HeaderTextTextBox)
        Me.GroupBox4.Location = New System.Drawing.Point(23, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(327, 256)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Header Text"
        '
        'HeaderTextTextBox
        '
        Me.HeaderTextTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HeaderTextTextBox.Location = New System.Drawing.Point(21, 25)
        Me.HeaderTextTextBox.Multiline = True
        Me.HeaderTextTextBox.Name = "HeaderTextTextBox"
        Me.HeaderTextTextBox.Size = New System.Drawing.Size(286, 208)
        Me.HeaderTextTextBox.TabIndex = 1
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.FooterTextTextBox)
        Me.GroupBox5.Location = New System.Drawing.Point(368, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(327, 256)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Footer Text"
        '
        'FooterTextTextBox
        '
        Me.FooterTextTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FooterTextTextBox.Location = New System.Drawing.Point(20, 25)
        Me.FooterTextTextBox.Multiline = True
        Me.FooterTextTextBox.Name = "FooterTextTextBox"
        Me.FooterTextTextBox.Size = New System.Drawing.Size(286, 208)
        Me.FooterTextTextBox.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(16, 341)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 26)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(659, 341)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 26)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnLoadTemplate
        '
        Me.btnLoadTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLoadTemplate.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnLoadTemplate.ForeColor = System.Drawing.Color.White
        Me.btnLoadTemplate.Location = New System.Drawing.Point(97, 341)
        Me.btnLoadTemplate.Name = "btnLoadTemplate"
        Me.btnLoadTemplate.Size = New System.Drawing.Size(97, 26)
        Me.btnLoadTemplate.TabIndex = 26
        Me.btnLoadTemplate.Text = "Load Template"
        Me.btnLoadTemplate.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tabCompany)
        Me.TabControl1.Controls.Add(Me.tabLoc)
        Me.TabControl1.Controls.Add(Me.tbDefaults)
        Me.TabControl1.Controls.Add(Me.tabHeaderFooter)
        Me.TabControl1.Controls.Add(Me.tabFBR)
        Me.TabControl1.Controls.Add(Me.tabPrint)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(724, 319)
        Me.TabControl1.TabIndex = 27
        '
        'tabCompany
        '
        Me.tabCompany.Controls.Add(Me.GroupBox2)
        Me.tabCompany.Location = New System.Drawing.Point(4, 22)
        Me.tabCompany.Name = "tabCompany"
        Me.tabCompany.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCompany.Size = New System.Drawing.Size(716, 293)
        Me.tabCompany.TabIndex = 5
        Me.tabCompany.Text = "Company"
        Me.tabCompany.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnResetLogo)
        Me.GroupBox2.Controls.Add(Me.picBG)
        Me.GroupBox2.Controls.Add(Me.btnBG)
        Me.GroupBox2.Controls.Add(Me.btnLogo)
        Me.GroupBox2.Controls.Add(Me.picLogo)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtDecimals)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtCompanyName)
        Me.GroupBox2.Location = New System.Drawing.Point(17, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(679, 254)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Setup"
        '
        'btnResetLogo
        '
        Me.btnResetLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnResetLogo.Location = New System.Drawing.Point(109, 195)
        Me.btnResetLogo.Name = "btnResetLogo"
        Me.btnResetLogo.Size = New System.Drawing.Size(120, 23)
        Me.btnResetLogo.TabIndex = 18
        Me.btnResetLogo.Text = "Reset Logo / BG."
        Me.btnResetLogo.UseVisualStyleBackColor = True
        '
        'picBG
        '
        Me.picBG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBG.Location = New System.Drawing.Point(326, 82)
        Me.picBG.Name = "picBG"
        Me.picBG.Size = New System.Drawing.Size(333, 148)
        Me.picBG.TabIndex = 17
        Me.picBG.TabStop = False
        '
        'btnBG
        '
        Me.btnBG.Location = New System.Drawing.Point(250, 82)
        Me.btnBG.Name = "btnBG"
        Me.btnBG.Size = New System.Drawing.Size(70, 48)
        Me.btnBG.TabIndex = 16
        Me.btnBG.TabStop = True
        Me.btnBG.Text = "Desktop Background Picture"
        '
        'btnLogo
        '
        Me.btnLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLogo.AutoSize = True
        Me.btnLogo.Location = New System.Drawing.Point(21, 82)
        Me.btnLogo.Name = "btnLogo"
        Me.btnLogo.Size = New System.Drawing.Size(31, 13)
        Me.btnLogo.TabIndex = 15
        Me.btnLogo.TabStop = True
        Me.btnLogo.Text = "Logo"
        '
        'picLogo
        '
        Me.picLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picLogo.Location = New System.Drawing.Point(109, 82)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(120, 96)
        Me.picLogo.TabIndex = 14
        Me.picLogo.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Decimals"
        '
        'txtDecimals
        '
        Me.txtDecimals.FormatNumber = True
        Me.txtDecimals.Location = New System.Drawing.Point(109, 50)
        Me.txtDecimals.Name = "txtDecimals"
        Me.txtDecimals.NavigationColumn = ""
        Me.txtDecimals.NavigationTable = ""
        Me.txtDecimals.NumericOnly = True
        Me.txtDecimals.Size = New System.Drawing.Size(77, 20)
        Me.txtDecimals.TabIndex = 12
        Me.txtDecimals.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDecimals.ToolTipText = ""
        Me.txtDecimals.UpperCase = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Company Name"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.FormatNumber = True
        Me.txtCompanyName.Location = New System.Drawing.Point(109, 25)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.NavigationColumn = ""
        Me.txtCompanyName.NavigationTable = ""
        Me.txtCompanyName.NumericOnly = False
        Me.txtCompanyName.Size = New System.Drawing.Size(316, 20)
        Me.txtCompanyName.TabIndex = 10
        Me.txtCompanyName.ToolTipText = ""
        Me.txtCompanyName.UpperCase = False
        '
        'tabLoc
        '
        Me.tabLoc.Controls.Add(Me.GroupBox1)
        Me.tabLoc.Location = New System.Drawing.Point(4, 22)
        Me.tabLoc.Name = "tabLoc"
        Me.tabLoc.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLoc.Size = New System.Drawing.Size(716, 293)
        Me.tabLoc.TabIndex = 0
        Me.tabLoc.Text = "Location"
        Me.tabLoc.UseVisualStyleBackColor = True
        '
        'tbDefaults
        '
        Me.tbDefaults.Controls.Add(Me.GroupBox3)
        Me.tbDefaults.Location = New System.Drawing.Point(4, 22)
        Me.tbDefaults.Name = "tbDefaults"
        Me.tbDefaults.Padding = New System.Windows.Forms.Padding(3)
        Me.tbDefaults.Size = New System.Drawing.Size(716, 293)
        Me.tbDefaults.TabIndex = 1
        Me.tbDefaults.Text = "Defaults"
        Me.tbDefaults.UseVisualStyleBackColor = True
        '
        'tabHeaderFooter
        '
        Me.tabHeaderFooter.Controls.Add(Me.GroupBox4)
        Me.tabHeaderFooter.Controls.Add(Me.GroupBox5)
        Me.tabHeaderFooter.Location = New System.Drawing.Point(4, 22)
        Me.tabHeaderFooter.Name = "tabHeaderFooter"
        Me.tabHeaderFooter.Padding = New System.Windows.Forms.Padding(3)
        Me.tabHeaderFooter.Size = New System.Drawing.Size(716, 293)
        Me.tabHeaderFooter.TabIndex = 2
        Me.tabHeaderFooter.Text = "Bill Header/Footer"
        Me.tabHeaderFooter.UseVisualStyleBackColor = True
        '
        'tabFBR
        '
        Me.tabFBR.Controls.Add(Me.GroupBox6)
        Me.tabFBR.Location = New System.Drawing.Point(4, 22)
        Me.tabFBR.Name = "tabFBR"
        Me.tabFBR.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFBR.Size = New System.Drawing.Size(716, 293)
        Me.tabFBR.TabIndex = 3
        Me.tabFBR.Text = "FBR / Sales Tax"
        Me.tabFBR.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Label9)
        Me.GroupBox6.Controls.Add(Me.txtRestUrl)
        Me.GroupBox6.Controls.Add(Label6)
        Me.GroupBox6.Controls.Add(Label5)
        Me.GroupBox6.Controls.Add(Me.chkFBR0)
        Me.GroupBox6.Controls.Add(Me.txtPCT)
        Me.GroupBox6.Controls.Add(Me.chkFBR)
        Me.GroupBox6.Controls.Add(Label3)
        Me.GroupBox6.Controls.Add(Me.txtFBRPOSId)
        Me.GroupBox6.Controls.Add(Label2)
        Me.GroupBox6.Controls.Add(Me.txtFBRPOSCode)
        Me.GroupBox6.Controls.Add(RegistrationNoLabel)
        Me.GroupBox6.Controls.Add(Me.RegistrationNoTextBox)
        Me.GroupBox6.Controls.Add(Me.chkFixTax)
        Me.GroupBox6.Controls.Add(SalesTaxLabel)
        Me.GroupBox6.Controls.Add(Me.SalesTaxTextBox)
        Me.GroupBox6.Location = New System.Drawing.Point(18, 17)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(675, 255)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        '
        'txtRestUrl
        '
        Me.txtRestUrl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRestUrl.BackColor = System.Drawing.SystemColors.Info
        Me.txtRestUrl.Location = New System.Drawing.Point(122, 157)
        Me.txtRestUrl.Name = "txtRestUrl"
        Me.txtRestUrl.Size = New System.Drawing.Size(524, 20)
        Me.txtRestUrl.TabIndex = 39
        Me.txtRestUrl.Text = "http://localhost:8524/api/IMSFiscal/GetInvoiceNumberByModel"
        '
        'chkFBR0
        '
        Me.chkFBR0.AutoSize = True
        Me.chkFBR0.Location = New System.Drawing.Point(299, 28)
        Me.chkFBR0.Name = "chkFBR0"
        Me.chkFBR0.Size = New System.Drawing.Size(85, 17)
        Me.chkFBR0.TabIndex = 35
        Me.chkFBR0.Text = "Inclue 0 Tax"
        Me.chkFBR0.UseVisualStyleBackColor = True
        '
        'txtPCT
        '
        Me.txtPCT.BackColor = System.Drawing.SystemColors.Info
        Me.txtPCT.Location = New System.Drawing.Point(122, 131)
        Me.txtPCT.Name = "txtPCT"
        Me.txtPCT.Size = New System.Drawing.Size(95, 20)
        Me.txtPCT.TabIndex = 36
        Me.txtPCT.Text = "11001010"
        '
        'chkFBR
        '
        Me.chkFBR.AutoSize = True
        Me.chkFBR.Location = New System.Drawing.Point(122, 183)
        Me.chkFBR.Name = "chkFBR"
        Me.chkFBR.Size = New System.Drawing.Size(198, 17)
        Me.chkFBR.TabIndex = 34
        Me.chkFBR.Text = "Do not save on missing FBR Invoice"
        Me.chkFBR.UseVisualStyleBackColor = True
        '
        'txtFBRPOSId
        '
        Me.txtFBRPOSId.Location = New System.Drawing.Point(122, 79)
        Me.txtFBRPOSId.Name = "txtFBRPOSId"
        Me.txtFBRPOSId.Size = New System.Drawing.Size(110, 20)
        Me.txtFBRPOSId.TabIndex = 31
        '
        'txtFBRPOSCode
        '
        Me.txtFBRPOSCode.Location = New System.Drawing.Point(122, 105)
        Me.txtFBRPOSCode.Name = "txtFBRPOSCode"
        Me.txtFBRPOSCode.Size = New System.Drawing.Size(110, 20)
        Me.txtFBRPOSCode.TabIndex = 33
        '
        'RegistrationNoTextBox
        '
        Me.RegistrationNoTextBox.Location = New System.Drawing.Point(122, 53)
        Me.RegistrationNoTextBox.Name = "RegistrationNoTextBox"
        Me.RegistrationNoTextBox.Size = New System.Drawing.Size(154, 20)
        Me.RegistrationNoTextBox.TabIndex = 29
        '
        'chkFixTax
        '
        Me.chkFixTax.AutoSize = True
        Me.chkFixTax.Location = New System.Drawing.Point(197, 29)
        Me.chkFixTax.Name = "chkFixTax"
        Me.chkFixTax.Size = New System.Drawing.Size(96, 17)
        Me.chkFixTax.TabIndex = 27
        Me.chkFixTax.Text = "Fix for All Items"
        Me.chkFixTax.UseVisualStyleBackColor = True
        '
        'SalesTaxTextBox
        '
        Me.SalesTaxTextBox.Location = New System.Drawing.Point(122, 27)
        Me.SalesTaxTextBox.Name = "SalesTaxTextBox"
        Me.SalesTaxTextBox.Size = New System.Drawing.Size(69, 20)
        Me.SalesTaxTextBox.TabIndex = 26
        '
        'tabPrint
        '
        Me.tabPrint.Controls.Add(Me.GroupBox7)
        Me.tabPrint.Location = New System.Drawing.Point(4, 22)
        Me.tabPrint.Name = "tabPrint"
        Me.tabPrint.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPrint.Size = New System.Drawing.Size(716, 293)
        Me.tabPrint.TabIndex = 4
        Me.tabPrint.Text = "Printers"
        Me.tabPrint.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.chkAskPrint)
        Me.GroupBox7.Controls.Add(Me.chkConfirm)
        Me.GroupBox7.Controls.Add(Label11)
        Me.GroupBox7.Controls.Add(Me.cboInvFormat)
        Me.GroupBox7.Controls.Add(Label10)
        Me.GroupBox7.Controls.Add(Me.cboTSC)
        Me.GroupBox7.Controls.Add(Label4)
        Me.GroupBox7.Controls.Add(Me.cboPrinter)
        Me.GroupBox7.Controls.Add(UrlLabel)
        Me.GroupBox7.Location = New System.Drawing.Point(23, 21)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(670, 246)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Printer Settings"
        '
        'chkAskPrint
        '
        Me.chkAskPrint.AutoSize = True
        Me.chkAskPrint.Location = New System.Drawing.Point(140, 111)
        Me.chkAskPrint.Name = "chkAskPrint"
        Me.chkAskPrint.Size = New System.Drawing.Size(82, 17)
        Me.chkAskPrint.TabIndex = 37
        Me.chkAskPrint.Text = "Ask for print"
        Me.chkAskPrint.UseVisualStyleBackColor = True
        '
        'chkConfirm
        '
        Me.chkConfirm.AutoSize = True
        Me.chkConfirm.Location = New System.Drawing.Point(140, 88)
        Me.chkConfirm.Name = "chkConfirm"
        Me.chkConfirm.Size = New System.Drawing.Size(182, 17)
        Me.chkConfirm.TabIndex = 36
        Me.chkConfirm.Text = "Confirmation Message after Save"
        Me.chkConfirm.UseVisualStyleBackColor = True
        '
        'cboInvFormat
        '
        Me.cboInvFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInvFormat.FormattingEnabled = True
        Me.cboInvFormat.Location = New System.Drawing.Point(140, 61)
        Me.cboInvFormat.Name = "cboInvFormat"
        Me.cboInvFormat.Size = New System.Drawing.Size(166, 21)
        Me.cboInvFormat.TabIndex = 28
        '
        'cboTSC
        '
        Me.cboTSC.FormattingEnabled = True
        Me.cboTSC.Location = New System.Drawing.Point(140, 160)
        Me.cboTSC.Name = "cboTSC"
        Me.cboTSC.Size = New System.Drawing.Size(279, 21)
        Me.cboTSC.TabIndex = 25
        '
        'cboPrinter
        '
        Me.cboPrinter.FormattingEnabled = True
        Me.cboPrinter.Location = New System.Drawing.Point(140, 34)
        Me.cboPrinter.Name = "cboPrinter"
        Me.cboPrinter.Size = New System.Drawing.Size(279, 21)
        Me.cboPrinter.TabIndex = 23
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(748, 380)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnLoadTemplate)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmOptions"
        Me.Text = "Application Options"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabCompany.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picBG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabLoc.ResumeLayout(False)
        Me.tbDefaults.ResumeLayout(False)
        Me.tabHeaderFooter.ResumeLayout(False)
        Me.tabFBR.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.tabPrint.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BranchIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BranchNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LOCATIONTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TelephoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CreditPolicyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DefaultDiscTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NewDocIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DefaultCustIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CustPrefixTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HeaderTextTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FooterTextTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cboBackOffice As NorvaRix.iComboBox
    Friend WithEvents btnLoadTemplate As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabLoc As System.Windows.Forms.TabPage
    Friend WithEvents tbDefaults As System.Windows.Forms.TabPage
    Friend WithEvents tabHeaderFooter As System.Windows.Forms.TabPage
    Friend WithEvents tabFBR As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chkFBR0 As System.Windows.Forms.CheckBox
    Friend WithEvents txtPCT As System.Windows.Forms.TextBox
    Friend WithEvents chkFBR As System.Windows.Forms.CheckBox
    Friend WithEvents txtFBRPOSId As System.Windows.Forms.TextBox
    Friend WithEvents txtFBRPOSCode As System.Windows.Forms.TextBox
    Friend WithEvents RegistrationNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents chkFixTax As System.Windows.Forms.CheckBox
    Friend WithEvents SalesTaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents tabPrint As System.Windows.Forms.TabPage
    Friend WithEvents IDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BeginDateDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents EndDateDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents DocIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cboTSC As System.Windows.Forms.ComboBox
    Friend WithEvents cboPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents tabCompany As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDecimals As NorvaRix.iTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As NorvaRix.iTextBox
    Friend WithEvents btnLogo As System.Windows.Forms.LinkLabel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnBG As System.Windows.Forms.LinkLabel
    Friend WithEvents picBG As System.Windows.Forms.PictureBox
    Friend WithEvents btnResetLogo As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtRestUrl As System.Windows.Forms.TextBox
    Friend WithEvents chkEnableRate As System.Windows.Forms.CheckBox
    Friend WithEvents cboInvFormat As System.Windows.Forms.ComboBox
    Friend WithEvents chkAskPrint As System.Windows.Forms.CheckBox
    Friend WithEvents chkConfirm As System.Windows.Forms.CheckBox
    Friend WithEvents chkCItems As System.Windows.Forms.CheckBox
End Class
