<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import from Clipboard")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Master Data", New System.Windows.Forms.TreeNode() {TreeNode12})
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Data Entry")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Master Data Listing")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Audit Logging")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reports", New System.Windows.Forms.TreeNode() {TreeNode15, TreeNode16})
        Me.lblMenu = New System.Windows.Forms.Label()
        Me.txtTCode = New System.Windows.Forms.ToolStripTextBox()
        Me.btnOk = New System.Windows.Forms.ToolStripButton()
        Me.btnFind = New System.Windows.Forms.ToolStripButton()
        Me.btnFindNext = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFAV = New System.Windows.Forms.ToolStripButton()
        Me.btnSettings = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDashboard = New System.Windows.Forms.ToolStripButton()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.statusMain = New System.Windows.Forms.StatusStrip()
        Me.sBar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblWait = New System.Windows.Forms.Label()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.tvMain = New System.Windows.Forms.TreeView()
        Me.picBG = New System.Windows.Forms.PictureBox()
        Me.toolMain = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCalc = New System.Windows.Forms.ToolStripButton()
        Me.btnCloseAll = New System.Windows.Forms.ToolStripButton()
        Me.CreateActivationRequestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMain = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatabaseSetupToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangePasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitApplicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministratorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasswordSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersRoleMaintenanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.OnlineActivationRequestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenInstallationFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.statusMain.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.picBG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolMain.SuspendLayout()
        Me.menuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMenu
        '
        Me.lblMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMenu.BackColor = System.Drawing.SystemColors.Highlight
        Me.lblMenu.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenu.ForeColor = System.Drawing.Color.White
        Me.lblMenu.Location = New System.Drawing.Point(6, 4)
        Me.lblMenu.Name = "lblMenu"
        Me.lblMenu.Size = New System.Drawing.Size(174, 33)
        Me.lblMenu.TabIndex = 8
        Me.lblMenu.Text = "Application Menu"
        Me.lblMenu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTCode
        '
        Me.txtTCode.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtTCode.Name = "txtTCode"
        Me.txtTCode.Size = New System.Drawing.Size(100, 25)
        Me.txtTCode.TextBox.MinimumSize = Me.txtTCode.Size ' Mono sizes a tool strip text box to its text
        '
        'btnOk
        '
        Me.btnOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOk.Image = CType(resources.GetObject("btnOk.Image"), System.Drawing.Image)
        Me.btnOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(23, 22)
        Me.btnOk.Text = "Ok"
        Me.btnOk.ToolTipText = "Click to Open T-Code"
        '
        'btnFind
        '
        Me.btnFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(23, 22)
        Me.btnFind.Text = "Find"
        '
        'btnFindNext
        '
        Me.btnFindNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFindNext.Image = CType(resources.GetObject("btnFindNext.Image"), System.Drawing.Image)
        Me.btnFindNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFindNext.Name = "btnFindNext"
        Me.btnFindNext.Size = New System.Drawing.Size(23, 22)
        Me.btnFindNext.Text = "Find Next"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnFAV
        '
        Me.btnFAV.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFAV.Image = CType(resources.GetObject("btnFAV.Image"), System.Drawing.Image)
        Me.btnFAV.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFAV.Name = "btnFAV"
        Me.btnFAV.Size = New System.Drawing.Size(23, 22)
        Me.btnFAV.Text = "Add to Favourite"
        '
        'btnSettings
        '
        Me.btnSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSettings.Image = CType(resources.GetObject("btnSettings.Image"), System.Drawing.Image)
        Me.btnSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(23, 22)
        Me.btnSettings.Text = "Settings"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnDashboard
        '
        Me.btnDashboard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDashboard.Image = CType(resources.GetObject("btnDashboard.Image"), System.Drawing.Image)
        Me.btnDashboard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDashboard.Name = "btnDashboard"
        Me.btnDashboard.Size = New System.Drawing.Size(23, 22)
        Me.btnDashboard.Text = "Dashboard"
        '
        'btnPrint
        '
        Me.btnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(23, 22)
        Me.btnPrint.Text = "Print"
        '
        'statusMain
        '
        Me.statusMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sBar})
        Me.statusMain.Location = New System.Drawing.Point(0, 389)
        Me.statusMain.Name = "statusMain"
        Me.statusMain.Size = New System.Drawing.Size(749, 22)
        Me.statusMain.TabIndex = 6
        Me.statusMain.Text = "StatusStrip1"
        '
        'sBar
        '
        Me.sBar.Name = "sBar"
        Me.sBar.Size = New System.Drawing.Size(42, 17)
        Me.sBar.Text = "Ready."
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "S_CLOOBJ.GIF")
        Me.imgList.Images.SetKeyName(1, "S_ADJCON.GIF")
        Me.imgList.Images.SetKeyName(2, "S_APPBAL.GIF")
        Me.imgList.Images.SetKeyName(3, "S_ASSIGN.GIF")
        Me.imgList.Images.SetKeyName(4, "S_AVACHE.GIF")
        Me.imgList.Images.SetKeyName(5, "S_B_ACOM.GIF")
        Me.imgList.Images.SetKeyName(6, "S_B_ACTI.GIF")
        Me.imgList.Images.SetKeyName(7, "S_B_ACTY.GIF")
        Me.imgList.Images.SetKeyName(8, "S_B_AEXP.GIF")
        Me.imgList.Images.SetKeyName(9, "S_B_ALLA.GIF")
        Me.imgList.Images.SetKeyName(10, "S_B_BWIC.GIF")
        Me.imgList.Images.SetKeyName(11, "S_B_BWMO.GIF")
        Me.imgList.Images.SetKeyName(12, "S_B_BWRA.GIF")
        Me.imgList.Images.SetKeyName(13, "S_B_BWSD.GIF")
        Me.imgList.Images.SetKeyName(14, "S_B_BWSE.GIF")
        Me.imgList.Images.SetKeyName(15, "S_B_CANC.GIF")
        Me.imgList.Images.SetKeyName(16, "S_B_CEWA.GIF")
        Me.imgList.Images.SetKeyName(17, "S_B_CHNG.GIF")
        Me.imgList.Images.SetKeyName(18, "S_B_COLL.GIF")
        Me.imgList.Images.SetKeyName(19, "S_B_COLR.GIF")
        Me.imgList.Images.SetKeyName(20, "S_B_CONF.GIF")
        Me.imgList.Images.SetKeyName(21, "S_B_COPY.GIF")
        Me.imgList.Images.SetKeyName(22, "S_B_CREA.GIF")
        Me.imgList.Images.SetKeyName(23, "S_B_DACT.GIF")
        Me.imgList.Images.SetKeyName(24, "S_B_DELE.GIF")
        Me.imgList.Images.SetKeyName(25, "S_B_DELR.GIF")
        Me.imgList.Images.SetKeyName(26, "S_B_DETL.GIF")
        Me.imgList.Images.SetKeyName(27, "S_B_DISP.GIF")
        Me.imgList.Images.SetKeyName(28, "S_B_DOCR.GIF")
        Me.imgList.Images.SetKeyName(29, "S_B_DOCU.GIF")
        Me.imgList.Images.SetKeyName(30, "S_B_DOWN.GIF")
        Me.imgList.Images.SetKeyName(31, "S_B_EXEC.GIF")
        Me.imgList.Images.SetKeyName(32, "S_B_FENC.GIF")
        Me.imgList.Images.SetKeyName(33, "S_B_FILT.GIF")
        Me.imgList.Images.SetKeyName(34, "S_B_FKEY.GIF")
        Me.imgList.Images.SetKeyName(35, "S_B_GRAD.GIF")
        Me.imgList.Images.SetKeyName(36, "S_B_HEAD.GIF")
        Me.imgList.Images.SetKeyName(37, "S_B_ICON.GIF")
        Me.imgList.Images.SetKeyName(38, "S_B_INFO.GIF")
        Me.imgList.Images.SetKeyName(39, "S_B_INPA.GIF")
        Me.imgList.Images.SetKeyName(40, "S_B_INSR.GIF")
        Me.imgList.Images.SetKeyName(41, "S_B_JOBS.GIF")
        Me.imgList.Images.SetKeyName(42, "S_B_LAYT.GIF")
        Me.imgList.Images.SetKeyName(43, "S_B_LIFE.GIF")
        Me.imgList.Images.SetKeyName(44, "S_B_LIST.GIF")
        Me.imgList.Images.SetKeyName(45, "S_B_MATR.GIF")
        Me.imgList.Images.SetKeyName(46, "S_B_MRKA.GIF")
        Me.imgList.Images.SetKeyName(47, "S_B_MRKD.GIF")
        Me.imgList.Images.SetKeyName(48, "S_B_NETG.GIF")
        Me.imgList.Images.SetKeyName(49, "S_B_NXTI.GIF")
        Me.imgList.Images.SetKeyName(50, "S_B_OKAY.GIF")
        Me.imgList.Images.SetKeyName(51, "S_B_OVIW.GIF")
        Me.imgList.Images.SetKeyName(52, "S_B_PAGR.GIF")
        Me.imgList.Images.SetKeyName(53, "S_B_PART.GIF")
        Me.imgList.Images.SetKeyName(54, "S_B_PLNT.GIF")
        Me.imgList.Images.SetKeyName(55, "S_B_PRNT.GIF")
        Me.imgList.Images.SetKeyName(56, "S_B_PRVI.GIF")
        Me.imgList.Images.SetKeyName(57, "S_B_PVER.GIF")
        Me.imgList.Images.SetKeyName(58, "S_B_REFR.GIF")
        Me.imgList.Images.SetKeyName(59, "S_B_SELC.GIF")
        Me.imgList.Images.SetKeyName(60, "S_B_SLIS.GIF")
        Me.imgList.Images.SetKeyName(61, "S_B_SRCH.GIF")
        Me.imgList.Images.SetKeyName(62, "S_B_SUMM.GIF")
        Me.imgList.Images.SetKeyName(63, "S_B_SUMP.GIF")
        Me.imgList.Images.SetKeyName(64, "S_B_TEST.GIF")
        Me.imgList.Images.SetKeyName(65, "S_B_TOOL.GIF")
        Me.imgList.Images.SetKeyName(66, "S_B_TOTL.GIF")
        Me.imgList.Images.SetKeyName(67, "S_B_TOTR.GIF")
        Me.imgList.Images.SetKeyName(68, "S_B_TRNS.GIF")
        Me.imgList.Images.SetKeyName(69, "S_BAUTEL.GIF")
        Me.imgList.Images.SetKeyName(70, "S_BPMADA.GIF")
        Me.imgList.Images.SetKeyName(71, "S_BUSARE.GIF")
        Me.imgList.Images.SetKeyName(72, "S_BWEXMO.GIF")
        Me.imgList.Images.SetKeyName(73, "S_BWINCI.GIF")
        Me.imgList.Images.SetKeyName(74, "S_BWSEAC.GIF")
        Me.imgList.Images.SetKeyName(75, "S_CATALG.GIF")
        Me.imgList.Images.SetKeyName(76, "S_CHOCOL.GIF")
        Me.imgList.Images.SetKeyName(77, "S_CLHOLD.GIF")
        Me.imgList.Images.SetKeyName(78, "S_CLOFOL.GIF")
        Me.imgList.Images.SetKeyName(79, "S_CLOOBJ.GIF")
        Me.imgList.Images.SetKeyName(80, "S_CLWATR.GIF")
        Me.imgList.Images.SetKeyName(81, "S_CONNEC.GIF")
        Me.imgList.Images.SetKeyName(82, "S_CRBACK.GIF")
        Me.imgList.Images.SetKeyName(83, "S_CUMADA (1).GIF")
        Me.imgList.Images.SetKeyName(84, "S_CUMADA.GIF")
        Me.imgList.Images.SetKeyName(85, "S_DELIVE.GIF")
        Me.imgList.Images.SetKeyName(86, "S_DISCON.GIF")
        Me.imgList.Images.SetKeyName(87, "S_DISTCO.GIF")
        Me.imgList.Images.SetKeyName(88, "S_DISTLI.GIF")
        Me.imgList.Images.SetKeyName(89, "S_DOUANE.GIF")
        Me.imgList.Images.SetKeyName(90, "S_EINSKA.GIF")
        Me.imgList.Images.SetKeyName(91, "S_F_BACK.GIF")
        Me.imgList.Images.SetKeyName(92, "S_F_COPL.GIF")
        Me.imgList.Images.SetKeyName(93, "S_F_COPY.GIF")
        Me.imgList.Images.SetKeyName(94, "S_F_CUTL.GIF")
        Me.imgList.Images.SetKeyName(95, "S_F_CUTO.GIF")
        Me.imgList.Images.SetKeyName(96, "S_F_FAVO.GIF")
        Me.imgList.Images.SetKeyName(97, "S_F_FSTP.GIF")
        Me.imgList.Images.SetKeyName(98, "S_F_LSTP.GIF")
        Me.imgList.Images.SetKeyName(99, "S_F_MARK.GIF")
        Me.imgList.Images.SetKeyName(100, "S_F_NXTO.GIF")
        Me.imgList.Images.SetKeyName(101, "S_F_NXTP.GIF")
        Me.imgList.Images.SetKeyName(102, "S_F_OKAY.GIF")
        Me.imgList.Images.SetKeyName(103, "S_F_OOBJ.GIF")
        Me.imgList.Images.SetKeyName(104, "S_F_PASL.GIF")
        Me.imgList.Images.SetKeyName(105, "S_F_PRNT.GIF")
        Me.imgList.Images.SetKeyName(106, "S_F_PRVO.GIF")
        Me.imgList.Images.SetKeyName(107, "S_F_PRVP.GIF")
        Me.imgList.Images.SetKeyName(108, "S_F_SAPM.GIF")
        Me.imgList.Images.SetKeyName(109, "S_F_SAVE.GIF")
        Me.imgList.Images.SetKeyName(110, "S_F_SEFI.GIF")
        Me.imgList.Images.SetKeyName(111, "S_F_UNDO.GIF")
        Me.imgList.Images.SetKeyName(112, "S_F_USRM.GIF")
        Me.imgList.Images.SetKeyName(113, "S_FILTUN.GIF")
        Me.imgList.Images.SetKeyName(114, "S_FINANC.GIF")
        Me.imgList.Images.SetKeyName(115, "S_INCJOB.GIF")
        Me.imgList.Images.SetKeyName(116, "S_KONTAK.GIF")
        Me.imgList.Images.SetKeyName(117, "S_LEIART.GIF")
        Me.imgList.Images.SetKeyName(118, "S_LOTORI.GIF")
        Me.imgList.Images.SetKeyName(119, "S_MAGRID.GIF")
        Me.imgList.Images.SetKeyName(120, "S_MIETVT.GIF")
        Me.imgList.Images.SetKeyName(121, "S_MODOBJ.GIF")
        Me.imgList.Images.SetKeyName(122, "S_NEWTAS.GIF")
        Me.imgList.Images.SetKeyName(123, "S_OBJLIS.GIF")
        Me.imgList.Images.SetKeyName(124, "S_OPFOLD.GIF")
        Me.imgList.Images.SetKeyName(125, "S_PAGEDO.GIF")
        Me.imgList.Images.SetKeyName(126, "S_PAGEUP.GIF")
        Me.imgList.Images.SetKeyName(127, "S_PRBACK.GIF")
        Me.imgList.Images.SetKeyName(128, "S_PROCEN (1).GIF")
        Me.imgList.Images.SetKeyName(129, "S_PROCEN.GIF")
        Me.imgList.Images.SetKeyName(130, "S_REPCAL.GIF")
        Me.imgList.Images.SetKeyName(131, "S_RORESO.GIF")
        Me.imgList.Images.SetKeyName(132, "S_S_BRKP.GIF")
        Me.imgList.Images.SetKeyName(133, "S_S_CHAA.GIF")
        Me.imgList.Images.SetKeyName(134, "S_S_TXAC.GIF")
        Me.imgList.Images.SetKeyName(135, "S_S_WSRA.GIF")
        Me.imgList.Images.SetKeyName(136, "S_S_WSTR.GIF")
        Me.imgList.Images.SetKeyName(137, "S_SCLINE.GIF")
        Me.imgList.Images.SetKeyName(138, "S_SHEXJO (1).GIF")
        Me.imgList.Images.SetKeyName(139, "S_SHEXJO.GIF")
        Me.imgList.Images.SetKeyName(140, "S_STACON.GIF")
        Me.imgList.Images.SetKeyName(141, "S_STATOV.GIF")
        Me.imgList.Images.SetKeyName(142, "S_SUMMAR.GIF")
        Me.imgList.Images.SetKeyName(143, "S_SYMSPO.GIF")
        Me.imgList.Images.SetKeyName(144, "S_T_VIDE.GIF")
        Me.imgList.Images.SetKeyName(145, "S_TBHHOL.GIF")
        Me.imgList.Images.SetKeyName(146, "S_TOGFUN.GIF")
        Me.imgList.Images.SetKeyName(147, "S_TOT_DO.GIF")
        Me.imgList.Images.SetKeyName(148, "S_TOT_UP.GIF")
        Me.imgList.Images.SetKeyName(149, "S_TRAPRO.GIF")
        Me.imgList.Images.SetKeyName(150, "S_UNASSI.GIF")
        Me.imgList.Images.SetKeyName(151, "S_UTCNAC.GIF")
        Me.imgList.Images.SetKeyName(152, "S_UTCNOB.GIF")
        Me.imgList.Images.SetKeyName(153, "S_UTINST.GIF")
        Me.imgList.Images.SetKeyName(154, "S_UTREGS.GIF")
        Me.imgList.Images.SetKeyName(155, "S_VARIAN.GIF")
        Me.imgList.Images.SetKeyName(156, "S_X__DOC.GIF")
        Me.imgList.Images.SetKeyName(157, "S_X__EML.GIF")
        Me.imgList.Images.SetKeyName(158, "S_X__LWP.GIF")
        Me.imgList.Images.SetKeyName(159, "S_X__PPT.GIF")
        Me.imgList.Images.SetKeyName(160, "S_X__SAP.GIF")
        Me.imgList.Images.SetKeyName(161, "S_X__TBH.GIF")
        Me.imgList.Images.SetKeyName(162, "S_X__TIF.GIF")
        Me.imgList.Images.SetKeyName(163, "S_X__VSD.GIF")
        Me.imgList.Images.SetKeyName(164, "S_X__XLS.GIF")
        Me.imgList.Images.SetKeyName(165, "S_X__XLV.GIF")
        Me.imgList.Images.SetKeyName(166, "S_X_OPEN.GIF")
        Me.imgList.Images.SetKeyName(167, "S_XBGJOB.GIF")
        Me.imgList.Images.SetKeyName(168, "S_XCLAIM.GIF")
        Me.imgList.Images.SetKeyName(169, "S_XLOTUS.GIF")
        Me.imgList.Images.SetKeyName(170, "S_XMLDOC.GIF")
        Me.imgList.Images.SetKeyName(171, "S_XNAFTA.GIF")
        Me.imgList.Images.SetKeyName(172, "S_XXGRID.GIF")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 49)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblWait)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblUser)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblMenu)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tvMain)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.picBG)
        Me.SplitContainer1.Size = New System.Drawing.Size(749, 340)
        Me.SplitContainer1.SplitterDistance = 185
        Me.SplitContainer1.TabIndex = 7
        '
        'lblWait
        '
        Me.lblWait.AutoSize = True
        Me.lblWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWait.Location = New System.Drawing.Point(12, 45)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(105, 20)
        Me.lblWait.TabIndex = 10
        Me.lblWait.Text = "Please wait ..."
        '
        'lblUser
        '
        Me.lblUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUser.BackColor = System.Drawing.SystemColors.Highlight
        Me.lblUser.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.ForeColor = System.Drawing.Color.White
        Me.lblUser.Location = New System.Drawing.Point(6, 245)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(174, 86)
        Me.lblUser.TabIndex = 9
        Me.lblUser.Text = "User && Company Information"
        '
        'tvMain
        '
        Me.tvMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvMain.HideSelection = False
        Me.tvMain.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvMain.ImageIndex = 0
        Me.tvMain.ImageList = Me.imgList
        Me.tvMain.Location = New System.Drawing.Point(6, 40)
        Me.tvMain.Name = "tvMain"
        TreeNode12.Name = "MD06"
        TreeNode12.Text = "Import from Clipboard"
        TreeNode13.Name = "MD00"
        TreeNode13.Text = "Master Data"
        TreeNode14.Name = "RM00"
        TreeNode14.Text = "Data Entry"
        TreeNode15.Name = "RP01"
        TreeNode15.Text = "Master Data Listing"
        TreeNode16.Name = "LOG"
        TreeNode16.Text = "Audit Logging"
        TreeNode17.Name = "RP00"
        TreeNode17.Text = "Reports"
        Me.tvMain.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode13, TreeNode14, TreeNode17})
        Me.tvMain.SelectedImageIndex = 34
        Me.tvMain.Size = New System.Drawing.Size(174, 191)
        Me.tvMain.TabIndex = 7
        Me.tvMain.Visible = False
        '
        'picBG
        '
        Me.picBG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picBG.Location = New System.Drawing.Point(0, 0)
        Me.picBG.Name = "picBG"
        Me.picBG.Size = New System.Drawing.Size(560, 340)
        Me.picBG.TabIndex = 10
        Me.picBG.TabStop = False
        '
        'toolMain
        '
        Me.toolMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtTCode, Me.btnOk, Me.btnFind, Me.btnFindNext, Me.ToolStripSeparator1, Me.btnSettings, Me.ToolStripSeparator7, Me.btnFAV, Me.btnDashboard, Me.ToolStripSeparator2, Me.btnPrint, Me.btnCalc, Me.btnCloseAll})
        Me.toolMain.Location = New System.Drawing.Point(0, 24)
        Me.toolMain.Name = "toolMain"
        Me.toolMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolMain.Size = New System.Drawing.Size(749, 25)
        Me.toolMain.TabIndex = 5
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnCalc
        '
        Me.btnCalc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCalc.Image = CType(resources.GetObject("btnCalc.Image"), System.Drawing.Image)
        Me.btnCalc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(23, 22)
        Me.btnCalc.Text = "Calculator"
        '
        'btnCloseAll
        '
        Me.btnCloseAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCloseAll.Image = CType(resources.GetObject("btnCloseAll.Image"), System.Drawing.Image)
        Me.btnCloseAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCloseAll.Name = "btnCloseAll"
        Me.btnCloseAll.Size = New System.Drawing.Size(23, 22)
        Me.btnCloseAll.Text = "Close All Forms"
        '
        'CreateActivationRequestToolStripMenuItem
        '
        Me.CreateActivationRequestToolStripMenuItem.Name = "CreateActivationRequestToolStripMenuItem"
        Me.CreateActivationRequestToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.CreateActivationRequestToolStripMenuItem.Text = "Manual Activation"
        '
        'menuMain
        '
        Me.menuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.AdministratorToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.menuMain.Location = New System.Drawing.Point(0, 0)
        Me.menuMain.Name = "menuMain"
        Me.menuMain.Size = New System.Drawing.Size(749, 24)
        Me.menuMain.TabIndex = 4
        Me.menuMain.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatabaseSetupToolStripMenuItem1, Me.ChangePasswordToolStripMenuItem, Me.ToolStripSeparator3, Me.ExitApplicationToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'DatabaseSetupToolStripMenuItem1
        '
        Me.DatabaseSetupToolStripMenuItem1.Name = "DatabaseSetupToolStripMenuItem1"
        Me.DatabaseSetupToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.DatabaseSetupToolStripMenuItem1.Text = "Database Setup"
        '
        'ChangePasswordToolStripMenuItem
        '
        Me.ChangePasswordToolStripMenuItem.Name = "ChangePasswordToolStripMenuItem"
        Me.ChangePasswordToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ChangePasswordToolStripMenuItem.Text = "CS02 - Change Password"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(202, 6)
        '
        'ExitApplicationToolStripMenuItem
        '
        Me.ExitApplicationToolStripMenuItem.Name = "ExitApplicationToolStripMenuItem"
        Me.ExitApplicationToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ExitApplicationToolStripMenuItem.Text = "Exit Application"
        '
        'AdministratorToolStripMenuItem
        '
        Me.AdministratorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PasswordSettingsToolStripMenuItem, Me.UsersRoleMaintenanceToolStripMenuItem})
        Me.AdministratorToolStripMenuItem.Name = "AdministratorToolStripMenuItem"
        Me.AdministratorToolStripMenuItem.Size = New System.Drawing.Size(80, 20)
        Me.AdministratorToolStripMenuItem.Text = "&Application"
        '
        'PasswordSettingsToolStripMenuItem
        '
        Me.PasswordSettingsToolStripMenuItem.Name = "PasswordSettingsToolStripMenuItem"
        Me.PasswordSettingsToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.PasswordSettingsToolStripMenuItem.Text = "Password Settings"
        '
        'UsersRoleMaintenanceToolStripMenuItem
        '
        Me.UsersRoleMaintenanceToolStripMenuItem.Name = "UsersRoleMaintenanceToolStripMenuItem"
        Me.UsersRoleMaintenanceToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.UsersRoleMaintenanceToolStripMenuItem.Text = "Users && Role Maintenance"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.ToolStripSeparator5, Me.OnlineActivationRequestToolStripMenuItem, Me.ActivateToolStripMenuItem, Me.ToolStripSeparator6, Me.CreateActivationRequestToolStripMenuItem, Me.OpenInstallationFolderToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(245, 6)
        '
        'OnlineActivationRequestToolStripMenuItem
        '
        Me.OnlineActivationRequestToolStripMenuItem.Name = "OnlineActivationRequestToolStripMenuItem"
        Me.OnlineActivationRequestToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.OnlineActivationRequestToolStripMenuItem.Text = "Send Activation Request - Online"
        '
        'ActivateToolStripMenuItem
        '
        Me.ActivateToolStripMenuItem.Name = "ActivateToolStripMenuItem"
        Me.ActivateToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ActivateToolStripMenuItem.Text = "Activate - Online"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(245, 6)
        '
        'OpenInstallationFolderToolStripMenuItem
        '
        Me.OpenInstallationFolderToolStripMenuItem.Name = "OpenInstallationFolderToolStripMenuItem"
        Me.OpenInstallationFolderToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.OpenInstallationFolderToolStripMenuItem.Text = "Open Installation Folder"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(749, 411)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.statusMain)
        Me.Controls.Add(Me.toolMain)
        Me.Controls.Add(Me.menuMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "DorroLor Point of Sale"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.statusMain.ResumeLayout(False)
        Me.statusMain.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.picBG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolMain.ResumeLayout(False)
        Me.toolMain.PerformLayout()
        Me.menuMain.ResumeLayout(False)
        Me.menuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMenu As Label
    Friend WithEvents txtTCode As ToolStripTextBox
    Friend WithEvents btnOk As ToolStripButton
    Friend WithEvents btnFind As ToolStripButton
    Friend WithEvents btnFindNext As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btnFAV As ToolStripButton
    Friend WithEvents btnSettings As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btnDashboard As ToolStripButton
    Friend WithEvents btnPrint As ToolStripButton
    Friend WithEvents statusMain As StatusStrip
    Friend WithEvents sBar As ToolStripStatusLabel
    Friend WithEvents imgList As ImageList
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents lblUser As Label
    Friend WithEvents tvMain As TreeView
    Friend WithEvents picBG As PictureBox
    Friend WithEvents toolMain As ToolStrip
    Friend WithEvents CreateActivationRequestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents menuMain As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChangePasswordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ExitApplicationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdministratorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasswordSettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UsersRoleMaintenanceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents OnlineActivationRequestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ActivateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents DatabaseSetupToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents lblWait As Label
    Friend WithEvents btnCalc As ToolStripButton
    Friend WithEvents btnCloseAll As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents OpenInstallationFolderToolStripMenuItem As ToolStripMenuItem
End Class
