Partial Class frmTop
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTop))
        Me.opnfiles = New System.Windows.Forms.OpenFileDialog
        Me.tmrMessage = New System.Windows.Forms.Timer(Me.components)
        Me.tlpTopTop = New System.Windows.Forms.TableLayoutPanel
        Me.TplTop = New System.Windows.Forms.TableLayoutPanel
        Me.BtnShowFamilyList = New System.Windows.Forms.Button
        Me.BtnEnd = New System.Windows.Forms.Button
        Me.BtnShowUsersList = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.BtnAddPic = New System.Windows.Forms.Button
        Me.TlpFamMove = New System.Windows.Forms.TableLayoutPanel
        Me.BtnFamMoveMinus = New System.Windows.Forms.Button
        Me.LblHidePnlCache = New System.Windows.Forms.Label
        Me.PnlNomi = New System.Windows.Forms.Panel
        Me.ImgNomi = New System.Windows.Forms.PictureBox
        Me.BtnNomi = New System.Windows.Forms.Button
        Me.PnlVolume = New System.Windows.Forms.Panel
        Me.BtnMute = New System.Windows.Forms.Button
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabAction = New System.Windows.Forms.TabPage
        Me.PnlAction = New System.Windows.Forms.Panel
        Me.TlpAction = New System.Windows.Forms.TableLayoutPanel
        Me.GetScreenshot = New System.Windows.Forms.Button
        Me.GetPictureCopy = New System.Windows.Forms.Button
        Me.GetPicturesExport = New System.Windows.Forms.Button
        Me.GetPicturesChange = New System.Windows.Forms.Button
        Me.TabView = New System.Windows.Forms.TabPage
        Me.PnlView = New System.Windows.Forms.Panel
        Me.TlpView = New System.Windows.Forms.TableLayoutPanel
        Me.BtnChangeColor = New System.Windows.Forms.Button
        Me.CmbSetLang = New System.Windows.Forms.ComboBox
        Me.CmbDatesShow = New System.Windows.Forms.ComboBox
        Me.CmbSetView = New System.Windows.Forms.ComboBox
        Me.cmbView = New System.Windows.Forms.ComboBox
        Me.TlpScroolBar = New System.Windows.Forms.TableLayoutPanel
        Me.TrackBar2 = New System.Windows.Forms.TrackBar
        Me.BtnValueMinus = New System.Windows.Forms.Button
        Me.BtnValueUp = New System.Windows.Forms.Button
        Me.cmbPicReplaceTime = New System.Windows.Forms.ComboBox
        Me.TabApps = New System.Windows.Forms.TabPage
        Me.PnlApps = New System.Windows.Forms.Panel
        Me.TlpApplication = New System.Windows.Forms.TableLayoutPanel
        Me.BtnCalendar = New System.Windows.Forms.Button
        Me.BtnYearCalendar = New System.Windows.Forms.Button
        Me.btnShowHistory = New System.Windows.Forms.Button
        Me.BtnShowVid = New System.Windows.Forms.Button
        Me.BtnShowPic = New System.Windows.Forms.Button
        Me.TabApps2 = New System.Windows.Forms.TabPage
        Me.PnlApps2 = New System.Windows.Forms.Panel
        Me.TlpApplication2 = New System.Windows.Forms.TableLayoutPanel
        Me.btnCreateFamilyTree = New System.Windows.Forms.Button
        Me.BtnMyFamilyApps = New System.Windows.Forms.Button
        Me.btnCreateTree = New System.Windows.Forms.Button
        Me.btnShowReports = New System.Windows.Forms.Button
        Me.TabEdit = New System.Windows.Forms.TabPage
        Me.PnlEdit = New System.Windows.Forms.Panel
        Me.TlpEdit = New System.Windows.Forms.TableLayoutPanel
        Me.BtnEditHomePage = New System.Windows.Forms.Button
        Me.BtnDeleteFamily = New System.Windows.Forms.Button
        Me.BtnAddFamily = New System.Windows.Forms.Button
        Me.TabManage = New System.Windows.Forms.TabPage
        Me.PnlManage = New System.Windows.Forms.Panel
        Me.TlpManage = New System.Windows.Forms.TableLayoutPanel
        Me.BtnLicense2 = New System.Windows.Forms.Button
        Me.BtnDeployFamily = New System.Windows.Forms.Button
        Me.BtnManageData = New System.Windows.Forms.Button
        Me.BtnManageFiles = New System.Windows.Forms.Button
        Me.BtnBackup = New System.Windows.Forms.Button
        Me.TabSettings = New System.Windows.Forms.TabPage
        Me.PnlSettings = New System.Windows.Forms.Panel
        Me.TlpSettings = New System.Windows.Forms.TableLayoutPanel
        Me.BtnSettings = New System.Windows.Forms.Button
        Me.BtnEmailSettings = New System.Windows.Forms.Button
        Me.BtnAbout2 = New System.Windows.Forms.Button
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.BtnSaveDragPicCancel = New System.Windows.Forms.Button
        Me.BtnSaveDragPic = New System.Windows.Forms.Button
        Me.BtnShow = New System.Windows.Forms.Button
        Me.PnlMapAction = New System.Windows.Forms.Panel
        Me.tlpMapAction = New System.Windows.Forms.TableLayoutPanel
        Me.BtnOpenMap = New System.Windows.Forms.Button
        Me.txtMapName = New System.Windows.Forms.TextBox
        Me.BtnSaveMap = New System.Windows.Forms.Button
        Me.BtnSaveAsMap = New System.Windows.Forms.Button
        Me.lblMapName = New System.Windows.Forms.Label
        Me.BtnNewMap = New System.Windows.Forms.Button
        Me.BtnSeqPrintScreen = New System.Windows.Forms.Button
        Me.BtnRestoreSize = New System.Windows.Forms.Button
        Me.BtnRedoMap = New System.Windows.Forms.Button
        Me.BtnChangeColorMap = New System.Windows.Forms.Button
        Me.BtnMultiSelectCancel = New System.Windows.Forms.Button
        Me.BtnUndoMap = New System.Windows.Forms.Button
        Me.lblMessage = New System.Windows.Forms.Label
        Me.PnlUnder = New System.Windows.Forms.Panel
        Me.PnlSet = New System.Windows.Forms.Panel
        Me.PnlMyFamilyApps = New System.Windows.Forms.Panel
        Me.TlpAbout2 = New System.Windows.Forms.TableLayoutPanel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.lblDeployDateShowTop = New System.Windows.Forms.Label
        Me.lblDeployDateTop = New System.Windows.Forms.Label
        Me.lblVerNumberShowTop = New System.Windows.Forms.Label
        Me.lblVerNumberTop = New System.Windows.Forms.Label
        Me.lblAbout3Top = New System.Windows.Forms.Label
        Me.lblLicStr = New System.Windows.Forms.Label
        Me.TlpMyFamilyApps = New System.Windows.Forms.TableLayoutPanel
        Me.BtnPrivateStory = New System.Windows.Forms.Button
        Me.BtnMyMap = New System.Windows.Forms.Button
        Me.BtnPicStory = New System.Windows.Forms.Button
        Me.BtmKeser = New System.Windows.Forms.Button
        Me.BtnMyFamilyAppsOldMusic = New System.Windows.Forms.Button
        Me.BtnMyFamilyAppsTopForm = New System.Windows.Forms.Button
        Me.lblMyFamilyMsg = New System.Windows.Forms.Label
        Me.PnlBigVid = New System.Windows.Forms.Panel
        Me.PnlEvents = New System.Windows.Forms.Panel
        Me.TlpEvents = New System.Windows.Forms.TableLayoutPanel
        Me.tlpEventTitle = New System.Windows.Forms.TableLayoutPanel
        Me.lblEventTitleEvents = New System.Windows.Forms.Label
        Me.lblEventTitleMemory = New System.Windows.Forms.Label
        Me.lblEventTitleMonth = New System.Windows.Forms.Label
        Me.TlpEventControl = New System.Windows.Forms.TableLayoutPanel
        Me.btnMemoryEngEvents = New System.Windows.Forms.RadioButton
        Me.btnMemoryHebEvents = New System.Windows.Forms.RadioButton
        Me.btnHebEvents = New System.Windows.Forms.RadioButton
        Me.BtnExcel = New System.Windows.Forms.Button
        Me.ChkOnClickGotoFamily = New System.Windows.Forms.CheckBox
        Me.btnEngEvents = New System.Windows.Forms.RadioButton
        Me.BtnEventNext = New System.Windows.Forms.Button
        Me.BtnEventPrevios = New System.Windows.Forms.Button
        Me.BtnThisMonth = New System.Windows.Forms.Button
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.TlpViewCurrentDate = New System.Windows.Forms.TableLayoutPanel
        Me.lblTodayEng = New System.Windows.Forms.Label
        Me.lblTodayHeb = New System.Windows.Forms.Label
        Me.LblCurrentEngDate = New System.Windows.Forms.Label
        Me.LblCurrentHebDate = New System.Windows.Forms.Label
        Me.LblEventChoose = New System.Windows.Forms.Label
        Me.TlpEventToday = New System.Windows.Forms.TableLayoutPanel
        Me.LblCurrentHebDateReal = New System.Windows.Forms.Label
        Me.lblTodayHebReal = New System.Windows.Forms.Label
        Me.lblTodayEngReal = New System.Windows.Forms.Label
        Me.LblCurrentEngDateReal = New System.Windows.Forms.Label
        Me.PnlBigPic = New System.Windows.Forms.Panel
        Me.TlpPicBig = New System.Windows.Forms.TableLayoutPanel
        Me.PicBigR = New System.Windows.Forms.PictureBox
        Me.PicBig = New System.Windows.Forms.PictureBox
        Me.PicBigL = New System.Windows.Forms.PictureBox
        Me.PnlUsePic = New System.Windows.Forms.Panel
        Me.TlpUserPic = New System.Windows.Forms.TableLayoutPanel
        Me.LblUserName = New System.Windows.Forms.Label
        Me.PnlUserPicIn = New System.Windows.Forms.Panel
        Me.PicUserPic = New System.Windows.Forms.PictureBox
        Me.PnlHisAndVid = New System.Windows.Forms.Panel
        Me.TlpGrosaFam = New System.Windows.Forms.TableLayoutPanel
        Me.BtnGrosaFamClose = New System.Windows.Forms.Button
        Me.PnlVid = New System.Windows.Forms.Panel
        Me.TlpVideo = New System.Windows.Forms.TableLayoutPanel
        Me.TlpVideoControl = New System.Windows.Forms.TableLayoutPanel
        Me.BtnVidBig = New System.Windows.Forms.Button
        Me.lblVid = New System.Windows.Forms.Label
        Me.BtnVideoClose = New System.Windows.Forms.Button
        Me.TlpHisAndVidCmd = New System.Windows.Forms.TableLayoutPanel
        Me.BtnHistory = New System.Windows.Forms.Button
        Me.BtnVideo = New System.Windows.Forms.Button
        Me.PnlHis = New System.Windows.Forms.Panel
        Me.TxtHis = New System.Windows.Forms.TextBox
        Me.PnlCache = New System.Windows.Forms.Panel
        Me.TlpUserList = New System.Windows.Forms.TableLayoutPanel
        Me.lblUsersCache = New System.Windows.Forms.Label
        Me.lblUsersCacheDel = New System.Windows.Forms.Label
        Me.LstUsers = New System.Windows.Forms.ListView
        Me.TlpFamilyList = New System.Windows.Forms.TableLayoutPanel
        Me.LstFamily = New System.Windows.Forms.ListView
        Me.lblFamilyCache = New System.Windows.Forms.Label
        Me.lblFamilyCacheDel = New System.Windows.Forms.Label
        Me.BtnEditFamInfo = New System.Windows.Forms.Button
        Me.PnlPicFam = New System.Windows.Forms.Panel
        Me.TlpGarosFam = New System.Windows.Forms.TableLayoutPanel
        Me.BtnCloseOnlGaros = New System.Windows.Forms.Button
        Me.BtnPicFam = New System.Windows.Forms.Button
        Me.TlpPicFam = New System.Windows.Forms.TableLayoutPanel
        Me.BtnPicStartFam = New System.Windows.Forms.Button
        Me.LstPicFam = New System.Windows.Forms.ListBox
        Me.TlpPicPic = New System.Windows.Forms.TableLayoutPanel
        Me.PicPicFam = New System.Windows.Forms.PictureBox
        Me.TlpPicLbl = New System.Windows.Forms.TableLayoutPanel
        Me.LblPicFam = New System.Windows.Forms.Label
        Me.BtnPicClose = New System.Windows.Forms.Button
        Me.TlpStart = New System.Windows.Forms.TableLayoutPanel
        Me.TlpAbout = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.PicAbout = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.lblAbout3 = New System.Windows.Forms.Label
        Me.lblAbout2 = New System.Windows.Forms.Label
        Me.lblAbout1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDeployDateShow = New System.Windows.Forms.Label
        Me.lblVerNumberShow = New System.Windows.Forms.Label
        Me.lblDeployDate = New System.Windows.Forms.Label
        Me.lLblWedSite = New System.Windows.Forms.LinkLabel
        Me.lLblEmail = New System.Windows.Forms.LinkLabel
        Me.lblVerNumber = New System.Windows.Forms.Label
        Me.TlpTopShape = New System.Windows.Forms.TableLayoutPanel
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel
        Me.lblWelcome2 = New System.Windows.Forms.Label
        Me.BtnPassword = New System.Windows.Forms.Button
        Me.lblEnterPassword = New System.Windows.Forms.Label
        Me.lblWelcome = New System.Windows.Forms.Label
        Me.PnlDown = New System.Windows.Forms.Panel
        Me.TlpDownShow = New System.Windows.Forms.TableLayoutPanel
        Me.TlpDownShowCredit = New System.Windows.Forms.TableLayoutPanel
        Me.BtnLicense = New System.Windows.Forms.Button
        Me.BtnAbout = New System.Windows.Forms.Button
        Me.TlpDownShow3Credit = New System.Windows.Forms.TableLayoutPanel
        Me.lblDeployUser = New System.Windows.Forms.Label
        Me.lblDeployCredit2 = New System.Windows.Forms.Label
        Me.lblDeployCredit = New System.Windows.Forms.Label
        Me.lblLicense = New System.Windows.Forms.Label
        Me.TlpHomePagePic = New System.Windows.Forms.TableLayoutPanel
        Me.PicHomePage = New System.Windows.Forms.PictureBox
        Me.TlpPassword = New System.Windows.Forms.TableLayoutPanel
        Me.ChkHol = New System.Windows.Forms.CheckBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.BtnUserPasswordShow = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrBigPic = New System.Windows.Forms.Timer(Me.components)
        Me.tmrFamilyPic = New System.Windows.Forms.Timer(Me.components)
        Me.tmrShowEvents = New System.Windows.Forms.Timer(Me.components)
        Me.TmrFrmTopAction = New System.Windows.Forms.Timer(Me.components)
        Me.tmrMusic = New System.Windows.Forms.Timer(Me.components)
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.TmrCheckWork = New System.Windows.Forms.Timer(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.OpenFileMap = New System.Windows.Forms.OpenFileDialog
        Me.BtnColorMapRestore = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.tlpTopTop.SuspendLayout()
        Me.TplTop.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TlpFamMove.SuspendLayout()
        Me.PnlNomi.SuspendLayout()
        CType(Me.ImgNomi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlVolume.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabAction.SuspendLayout()
        Me.PnlAction.SuspendLayout()
        Me.TlpAction.SuspendLayout()
        Me.TabView.SuspendLayout()
        Me.PnlView.SuspendLayout()
        Me.TlpView.SuspendLayout()
        Me.TlpScroolBar.SuspendLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabApps.SuspendLayout()
        Me.PnlApps.SuspendLayout()
        Me.TlpApplication.SuspendLayout()
        Me.TabApps2.SuspendLayout()
        Me.PnlApps2.SuspendLayout()
        Me.TlpApplication2.SuspendLayout()
        Me.TabEdit.SuspendLayout()
        Me.PnlEdit.SuspendLayout()
        Me.TlpEdit.SuspendLayout()
        Me.TabManage.SuspendLayout()
        Me.PnlManage.SuspendLayout()
        Me.TlpManage.SuspendLayout()
        Me.TabSettings.SuspendLayout()
        Me.PnlSettings.SuspendLayout()
        Me.TlpSettings.SuspendLayout()
        Me.PnlMapAction.SuspendLayout()
        Me.tlpMapAction.SuspendLayout()
        Me.PnlUnder.SuspendLayout()
        Me.PnlSet.SuspendLayout()
        Me.PnlMyFamilyApps.SuspendLayout()
        Me.TlpAbout2.SuspendLayout()
        Me.TlpMyFamilyApps.SuspendLayout()
        Me.PnlEvents.SuspendLayout()
        Me.TlpEvents.SuspendLayout()
        Me.tlpEventTitle.SuspendLayout()
        Me.TlpEventControl.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpViewCurrentDate.SuspendLayout()
        Me.TlpEventToday.SuspendLayout()
        Me.PnlBigPic.SuspendLayout()
        Me.TlpPicBig.SuspendLayout()
        CType(Me.PicBigR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBigL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlUsePic.SuspendLayout()
        Me.TlpUserPic.SuspendLayout()
        Me.PnlUserPicIn.SuspendLayout()
        CType(Me.PicUserPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlHisAndVid.SuspendLayout()
        Me.TlpGrosaFam.SuspendLayout()
        Me.PnlVid.SuspendLayout()
        Me.TlpVideo.SuspendLayout()
        Me.TlpVideoControl.SuspendLayout()
        Me.TlpHisAndVidCmd.SuspendLayout()
        Me.PnlHis.SuspendLayout()
        Me.PnlCache.SuspendLayout()
        Me.TlpUserList.SuspendLayout()
        Me.TlpFamilyList.SuspendLayout()
        Me.PnlPicFam.SuspendLayout()
        Me.TlpGarosFam.SuspendLayout()
        Me.TlpPicFam.SuspendLayout()
        Me.TlpPicPic.SuspendLayout()
        CType(Me.PicPicFam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpPicLbl.SuspendLayout()
        Me.TlpStart.SuspendLayout()
        Me.TlpAbout.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.PicAbout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TlpTopShape.SuspendLayout()
        Me.TlpTop.SuspendLayout()
        Me.PnlDown.SuspendLayout()
        Me.TlpDownShow.SuspendLayout()
        Me.TlpDownShowCredit.SuspendLayout()
        Me.TlpDownShow3Credit.SuspendLayout()
        Me.TlpHomePagePic.SuspendLayout()
        CType(Me.PicHomePage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpPassword.SuspendLayout()
        Me.SuspendLayout()
        '
        'opnfiles
        '
        Me.opnfiles.Multiselect = True
        '
        'tlpTopTop
        '
        Me.tlpTopTop.BackColor = System.Drawing.Color.LightSkyBlue
        Me.tlpTopTop.ColumnCount = 1
        Me.tlpTopTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTopTop.Controls.Add(Me.TplTop, 0, 0)
        Me.tlpTopTop.Controls.Add(Me.PnlUnder, 0, 1)
        Me.tlpTopTop.Location = New System.Drawing.Point(0, 0)
        Me.tlpTopTop.Name = "tlpTopTop"
        Me.tlpTopTop.RowCount = 3
        Me.tlpTopTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.tlpTopTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 99.99!))
        Me.tlpTopTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.01!))
        Me.tlpTopTop.Size = New System.Drawing.Size(1020, 682)
        Me.tlpTopTop.TabIndex = 2
        '
        'TplTop
        '
        Me.TplTop.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TplTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TplTop.ColumnCount = 16
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 145.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 355.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TplTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TplTop.Controls.Add(Me.BtnShowFamilyList, 0, 0)
        Me.TplTop.Controls.Add(Me.BtnEnd, 15, 0)
        Me.TplTop.Controls.Add(Me.BtnShowUsersList, 2, 0)
        Me.TplTop.Controls.Add(Me.Panel5, 12, 0)
        Me.TplTop.Controls.Add(Me.TlpFamMove, 3, 0)
        Me.TplTop.Controls.Add(Me.LblHidePnlCache, 1, 0)
        Me.TplTop.Controls.Add(Me.PnlNomi, 4, 0)
        Me.TplTop.Controls.Add(Me.PnlVolume, 14, 0)
        Me.TplTop.Controls.Add(Me.TabControl1, 13, 0)
        Me.TplTop.Controls.Add(Me.BtnSaveDragPicCancel, 10, 0)
        Me.TplTop.Controls.Add(Me.BtnSaveDragPic, 9, 0)
        Me.TplTop.Controls.Add(Me.BtnShow, 8, 0)
        Me.TplTop.Controls.Add(Me.PnlMapAction, 11, 0)
        Me.TplTop.Controls.Add(Me.lblMessage, 7, 0)
        Me.TplTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TplTop.Location = New System.Drawing.Point(3, 3)
        Me.TplTop.Name = "TplTop"
        Me.TplTop.RowCount = 1
        Me.TplTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TplTop.Size = New System.Drawing.Size(1014, 71)
        Me.TplTop.TabIndex = 2
        '
        'BtnShowFamilyList
        '
        Me.BtnShowFamilyList.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnShowFamilyList.BackgroundImage = CType(resources.GetObject("BtnShowFamilyList.BackgroundImage"), System.Drawing.Image)
        Me.BtnShowFamilyList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnShowFamilyList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnShowFamilyList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnShowFamilyList.Location = New System.Drawing.Point(910, 3)
        Me.BtnShowFamilyList.Name = "BtnShowFamilyList"
        Me.BtnShowFamilyList.Size = New System.Drawing.Size(101, 65)
        Me.BtnShowFamilyList.TabIndex = 3
        Me.BtnShowFamilyList.Text = "משפחה"
        Me.BtnShowFamilyList.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnShowFamilyList.UseVisualStyleBackColor = False
        Me.BtnShowFamilyList.Visible = False
        '
        'BtnEnd
        '
        Me.BtnEnd.BackColor = System.Drawing.Color.Salmon
        Me.BtnEnd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnEnd.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnEnd.Image = CType(resources.GetObject("BtnEnd.Image"), System.Drawing.Image)
        Me.BtnEnd.Location = New System.Drawing.Point(2, 3)
        Me.BtnEnd.Name = "BtnEnd"
        Me.BtnEnd.Size = New System.Drawing.Size(64, 65)
        Me.BtnEnd.TabIndex = 2
        Me.BtnEnd.UseVisualStyleBackColor = False
        '
        'BtnShowUsersList
        '
        Me.BtnShowUsersList.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnShowUsersList.BackgroundImage = CType(resources.GetObject("BtnShowUsersList.BackgroundImage"), System.Drawing.Image)
        Me.BtnShowUsersList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnShowUsersList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnShowUsersList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnShowUsersList.Location = New System.Drawing.Point(802, 3)
        Me.BtnShowUsersList.Name = "BtnShowUsersList"
        Me.BtnShowUsersList.Size = New System.Drawing.Size(101, 65)
        Me.BtnShowUsersList.TabIndex = 1
        Me.BtnShowUsersList.Text = "בן משפחה"
        Me.BtnShowUsersList.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnShowUsersList.UseVisualStyleBackColor = False
        Me.BtnShowUsersList.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.BtnAddPic)
        Me.Panel5.Location = New System.Drawing.Point(452, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1, 62)
        Me.Panel5.TabIndex = 13
        '
        'BtnAddPic
        '
        Me.BtnAddPic.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAddPic.BackgroundImage = CType(resources.GetObject("BtnAddPic.BackgroundImage"), System.Drawing.Image)
        Me.BtnAddPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAddPic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnAddPic.Location = New System.Drawing.Point(-61, 30)
        Me.BtnAddPic.Name = "BtnAddPic"
        Me.BtnAddPic.Size = New System.Drawing.Size(54, 38)
        Me.BtnAddPic.TabIndex = 4
        Me.BtnAddPic.Text = "הוסף תמונות"
        Me.BtnAddPic.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAddPic.UseVisualStyleBackColor = True
        Me.BtnAddPic.Visible = False
        '
        'TlpFamMove
        '
        Me.TlpFamMove.ColumnCount = 1
        Me.TlpFamMove.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpFamMove.Controls.Add(Me.BtnFamMoveMinus, 0, 0)
        Me.TlpFamMove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpFamMove.Location = New System.Drawing.Point(772, 3)
        Me.TlpFamMove.Name = "TlpFamMove"
        Me.TlpFamMove.RowCount = 1
        Me.TlpFamMove.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpFamMove.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TlpFamMove.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TlpFamMove.Size = New System.Drawing.Size(24, 65)
        Me.TlpFamMove.TabIndex = 16
        '
        'BtnFamMoveMinus
        '
        Me.BtnFamMoveMinus.BackgroundImage = CType(resources.GetObject("BtnFamMoveMinus.BackgroundImage"), System.Drawing.Image)
        Me.BtnFamMoveMinus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnFamMoveMinus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnFamMoveMinus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnFamMoveMinus.Location = New System.Drawing.Point(3, 3)
        Me.BtnFamMoveMinus.Name = "BtnFamMoveMinus"
        Me.BtnFamMoveMinus.Size = New System.Drawing.Size(18, 59)
        Me.BtnFamMoveMinus.TabIndex = 3
        Me.BtnFamMoveMinus.UseVisualStyleBackColor = True
        Me.BtnFamMoveMinus.Visible = False
        '
        'LblHidePnlCache
        '
        Me.LblHidePnlCache.AutoSize = True
        Me.LblHidePnlCache.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblHidePnlCache.Location = New System.Drawing.Point(909, 0)
        Me.LblHidePnlCache.Name = "LblHidePnlCache"
        Me.LblHidePnlCache.Size = New System.Drawing.Size(1, 71)
        Me.LblHidePnlCache.TabIndex = 17
        Me.LblHidePnlCache.Text = "Label1"
        Me.LblHidePnlCache.Visible = False
        '
        'PnlNomi
        '
        Me.PnlNomi.Controls.Add(Me.ImgNomi)
        Me.PnlNomi.Controls.Add(Me.BtnNomi)
        Me.PnlNomi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlNomi.Location = New System.Drawing.Point(727, 3)
        Me.PnlNomi.Name = "PnlNomi"
        Me.PnlNomi.Size = New System.Drawing.Size(39, 65)
        Me.PnlNomi.TabIndex = 19
        Me.PnlNomi.Visible = False
        '
        'ImgNomi
        '
        Me.ImgNomi.BackgroundImage = CType(resources.GetObject("ImgNomi.BackgroundImage"), System.Drawing.Image)
        Me.ImgNomi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ImgNomi.Location = New System.Drawing.Point(12, 39)
        Me.ImgNomi.Name = "ImgNomi"
        Me.ImgNomi.Size = New System.Drawing.Size(16, 29)
        Me.ImgNomi.TabIndex = 3
        Me.ImgNomi.TabStop = False
        '
        'BtnNomi
        '
        Me.BtnNomi.BackColor = System.Drawing.Color.Gold
        Me.BtnNomi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNomi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnNomi.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnNomi.Location = New System.Drawing.Point(0, 0)
        Me.BtnNomi.Name = "BtnNomi"
        Me.BtnNomi.Size = New System.Drawing.Size(39, 65)
        Me.BtnNomi.TabIndex = 2
        Me.BtnNomi.Text = "לזכר רות לוי"
        Me.BtnNomi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnNomi.UseVisualStyleBackColor = False
        '
        'PnlVolume
        '
        Me.PnlVolume.Controls.Add(Me.BtnMute)
        Me.PnlVolume.Controls.Add(Me.TrackBar1)
        Me.PnlVolume.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlVolume.Location = New System.Drawing.Point(72, 3)
        Me.PnlVolume.Name = "PnlVolume"
        Me.PnlVolume.Size = New System.Drawing.Size(19, 65)
        Me.PnlVolume.TabIndex = 20
        '
        'BtnMute
        '
        Me.BtnMute.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnMute.BackgroundImage = CType(resources.GetObject("BtnMute.BackgroundImage"), System.Drawing.Image)
        Me.BtnMute.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnMute.Location = New System.Drawing.Point(-1, 0)
        Me.BtnMute.Name = "BtnMute"
        Me.BtnMute.Size = New System.Drawing.Size(19, 21)
        Me.BtnMute.TabIndex = 21
        Me.BtnMute.UseVisualStyleBackColor = True
        Me.BtnMute.Visible = False
        '
        'TrackBar1
        '
        Me.TrackBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrackBar1.Location = New System.Drawing.Point(0, 0)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar1.Size = New System.Drawing.Size(19, 65)
        Me.TrackBar1.TabIndex = 20
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabAction)
        Me.TabControl1.Controls.Add(Me.TabView)
        Me.TabControl1.Controls.Add(Me.TabApps)
        Me.TabControl1.Controls.Add(Me.TabApps2)
        Me.TabControl1.Controls.Add(Me.TabEdit)
        Me.TabControl1.Controls.Add(Me.TabManage)
        Me.TabControl1.Controls.Add(Me.TabSettings)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(97, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(349, 65)
        Me.TabControl1.TabIndex = 12
        Me.TabControl1.Visible = False
        '
        'TabAction
        '
        Me.TabAction.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabAction.Controls.Add(Me.PnlAction)
        Me.TabAction.Location = New System.Drawing.Point(4, 22)
        Me.TabAction.Name = "TabAction"
        Me.TabAction.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAction.Size = New System.Drawing.Size(341, 39)
        Me.TabAction.TabIndex = 0
        Me.TabAction.Text = "פעולות"
        Me.TabAction.UseVisualStyleBackColor = True
        '
        'PnlAction
        '
        Me.PnlAction.Controls.Add(Me.TlpAction)
        Me.PnlAction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlAction.Location = New System.Drawing.Point(3, 3)
        Me.PnlAction.Name = "PnlAction"
        Me.PnlAction.Size = New System.Drawing.Size(335, 33)
        Me.PnlAction.TabIndex = 0
        '
        'TlpAction
        '
        Me.TlpAction.ColumnCount = 9
        Me.TlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.8772322!))
        Me.TlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.9308!))
        Me.TlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.508929!))
        Me.TlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.9308!))
        Me.TlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.508929!))
        Me.TlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.9308!))
        Me.TlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.508929!))
        Me.TlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.92635!))
        Me.TlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.8772322!))
        Me.TlpAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpAction.Controls.Add(Me.GetScreenshot, 1, 0)
        Me.TlpAction.Controls.Add(Me.GetPictureCopy, 3, 0)
        Me.TlpAction.Controls.Add(Me.GetPicturesExport, 5, 0)
        Me.TlpAction.Controls.Add(Me.GetPicturesChange, 7, 0)
        Me.TlpAction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpAction.Location = New System.Drawing.Point(0, 0)
        Me.TlpAction.Name = "TlpAction"
        Me.TlpAction.RowCount = 1
        Me.TlpAction.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpAction.Size = New System.Drawing.Size(335, 33)
        Me.TlpAction.TabIndex = 12
        '
        'GetScreenshot
        '
        Me.GetScreenshot.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.GetScreenshot.BackgroundImage = CType(resources.GetObject("GetScreenshot.BackgroundImage"), System.Drawing.Image)
        Me.GetScreenshot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.GetScreenshot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetScreenshot.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.GetScreenshot.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.GetScreenshot.Location = New System.Drawing.Point(263, 3)
        Me.GetScreenshot.Name = "GetScreenshot"
        Me.GetScreenshot.Size = New System.Drawing.Size(67, 27)
        Me.GetScreenshot.TabIndex = 8
        Me.GetScreenshot.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.GetScreenshot.UseVisualStyleBackColor = False
        '
        'GetPictureCopy
        '
        Me.GetPictureCopy.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.GetPictureCopy.BackgroundImage = CType(resources.GetObject("GetPictureCopy.BackgroundImage"), System.Drawing.Image)
        Me.GetPictureCopy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.GetPictureCopy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetPictureCopy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.GetPictureCopy.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.GetPictureCopy.Location = New System.Drawing.Point(179, 3)
        Me.GetPictureCopy.Name = "GetPictureCopy"
        Me.GetPictureCopy.Size = New System.Drawing.Size(67, 27)
        Me.GetPictureCopy.TabIndex = 10
        Me.GetPictureCopy.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.GetPictureCopy.UseVisualStyleBackColor = False
        '
        'GetPicturesExport
        '
        Me.GetPicturesExport.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.GetPicturesExport.BackgroundImage = CType(resources.GetObject("GetPicturesExport.BackgroundImage"), System.Drawing.Image)
        Me.GetPicturesExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.GetPicturesExport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetPicturesExport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.GetPicturesExport.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.GetPicturesExport.Location = New System.Drawing.Point(95, 3)
        Me.GetPicturesExport.Name = "GetPicturesExport"
        Me.GetPicturesExport.Size = New System.Drawing.Size(67, 27)
        Me.GetPicturesExport.TabIndex = 11
        Me.GetPicturesExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.GetPicturesExport.UseVisualStyleBackColor = False
        '
        'GetPicturesChange
        '
        Me.GetPicturesChange.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.GetPicturesChange.BackgroundImage = CType(resources.GetObject("GetPicturesChange.BackgroundImage"), System.Drawing.Image)
        Me.GetPicturesChange.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.GetPicturesChange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetPicturesChange.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.GetPicturesChange.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.GetPicturesChange.Location = New System.Drawing.Point(11, 3)
        Me.GetPicturesChange.Name = "GetPicturesChange"
        Me.GetPicturesChange.Size = New System.Drawing.Size(67, 27)
        Me.GetPicturesChange.TabIndex = 9
        Me.GetPicturesChange.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.GetPicturesChange.UseVisualStyleBackColor = False
        '
        'TabView
        '
        Me.TabView.Controls.Add(Me.PnlView)
        Me.TabView.Location = New System.Drawing.Point(4, 22)
        Me.TabView.Name = "TabView"
        Me.TabView.Padding = New System.Windows.Forms.Padding(3)
        Me.TabView.Size = New System.Drawing.Size(341, 39)
        Me.TabView.TabIndex = 3
        Me.TabView.Text = "תצוגה"
        Me.TabView.UseVisualStyleBackColor = True
        '
        'PnlView
        '
        Me.PnlView.BackColor = System.Drawing.Color.LightSkyBlue
        Me.PnlView.Controls.Add(Me.TlpView)
        Me.PnlView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlView.Location = New System.Drawing.Point(3, 3)
        Me.PnlView.Name = "PnlView"
        Me.PnlView.Size = New System.Drawing.Size(335, 33)
        Me.PnlView.TabIndex = 0
        '
        'TlpView
        '
        Me.TlpView.ColumnCount = 10
        Me.TlpView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.101013!))
        Me.TlpView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.40717!))
        Me.TlpView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.00301!))
        Me.TlpView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.003059!))
        Me.TlpView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.98676!))
        Me.TlpView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.003059!))
        Me.TlpView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.996323!))
        Me.TlpView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.5123484!))
        Me.TlpView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.98676!))
        Me.TlpView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.000486!))
        Me.TlpView.Controls.Add(Me.BtnChangeColor, 9, 0)
        Me.TlpView.Controls.Add(Me.CmbSetLang, 4, 0)
        Me.TlpView.Controls.Add(Me.CmbDatesShow, 2, 0)
        Me.TlpView.Controls.Add(Me.CmbSetView, 7, 0)
        Me.TlpView.Controls.Add(Me.cmbView, 1, 0)
        Me.TlpView.Controls.Add(Me.TlpScroolBar, 8, 0)
        Me.TlpView.Controls.Add(Me.cmbPicReplaceTime, 6, 0)
        Me.TlpView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpView.Location = New System.Drawing.Point(0, 0)
        Me.TlpView.Name = "TlpView"
        Me.TlpView.RowCount = 1
        Me.TlpView.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpView.Size = New System.Drawing.Size(335, 33)
        Me.TlpView.TabIndex = 8
        '
        'BtnChangeColor
        '
        Me.BtnChangeColor.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnChangeColor.BackgroundImage = CType(resources.GetObject("BtnChangeColor.BackgroundImage"), System.Drawing.Image)
        Me.BtnChangeColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnChangeColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnChangeColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnChangeColor.Location = New System.Drawing.Point(3, 3)
        Me.BtnChangeColor.Name = "BtnChangeColor"
        Me.BtnChangeColor.Size = New System.Drawing.Size(15, 27)
        Me.BtnChangeColor.TabIndex = 14
        Me.BtnChangeColor.UseVisualStyleBackColor = False
        '
        'CmbSetLang
        '
        Me.CmbSetLang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbSetLang.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbSetLang.FormattingEnabled = True
        Me.CmbSetLang.Location = New System.Drawing.Point(104, 8)
        Me.CmbSetLang.Name = "CmbSetLang"
        Me.CmbSetLang.Size = New System.Drawing.Size(54, 22)
        Me.CmbSetLang.TabIndex = 10
        Me.CmbSetLang.Text = "Eng"
        '
        'CmbDatesShow
        '
        Me.CmbDatesShow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbDatesShow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbDatesShow.FormattingEnabled = True
        Me.CmbDatesShow.Location = New System.Drawing.Point(167, 8)
        Me.CmbDatesShow.Name = "CmbDatesShow"
        Me.CmbDatesShow.Size = New System.Drawing.Size(97, 22)
        Me.CmbDatesShow.TabIndex = 9
        Me.CmbDatesShow.Text = "01/01/2001"
        '
        'CmbSetView
        '
        Me.CmbSetView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbSetView.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbSetView.FormattingEnabled = True
        Me.CmbSetView.Location = New System.Drawing.Point(84, 8)
        Me.CmbSetView.Name = "CmbSetView"
        Me.CmbSetView.Size = New System.Drawing.Size(1, 22)
        Me.CmbSetView.TabIndex = 8
        Me.CmbSetView.Text = "Icon"
        Me.CmbSetView.Visible = False
        '
        'cmbView
        '
        Me.cmbView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbView.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmbView.FormattingEnabled = True
        Me.cmbView.Location = New System.Drawing.Point(270, 8)
        Me.cmbView.Name = "cmbView"
        Me.cmbView.Size = New System.Drawing.Size(62, 22)
        Me.cmbView.TabIndex = 5
        Me.cmbView.Text = "Full"
        '
        'TlpScroolBar
        '
        Me.TlpScroolBar.ColumnCount = 3
        Me.TlpScroolBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TlpScroolBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpScroolBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TlpScroolBar.Controls.Add(Me.TrackBar2, 1, 0)
        Me.TlpScroolBar.Controls.Add(Me.BtnValueMinus, 0, 0)
        Me.TlpScroolBar.Controls.Add(Me.BtnValueUp, 2, 0)
        Me.TlpScroolBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpScroolBar.Location = New System.Drawing.Point(24, 3)
        Me.TlpScroolBar.Name = "TlpScroolBar"
        Me.TlpScroolBar.RowCount = 1
        Me.TlpScroolBar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpScroolBar.Size = New System.Drawing.Size(54, 27)
        Me.TlpScroolBar.TabIndex = 12
        '
        'TrackBar2
        '
        Me.TrackBar2.AutoSize = False
        Me.TrackBar2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrackBar2.Location = New System.Drawing.Point(28, 3)
        Me.TrackBar2.Maximum = 100
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(1, 21)
        Me.TrackBar2.SmallChange = 4
        Me.TrackBar2.TabIndex = 13
        Me.TrackBar2.TickFrequency = 4
        '
        'BtnValueMinus
        '
        Me.BtnValueMinus.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnValueMinus.BackgroundImage = CType(resources.GetObject("BtnValueMinus.BackgroundImage"), System.Drawing.Image)
        Me.BtnValueMinus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnValueMinus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnValueMinus.Location = New System.Drawing.Point(32, 3)
        Me.BtnValueMinus.Name = "BtnValueMinus"
        Me.BtnValueMinus.Size = New System.Drawing.Size(19, 21)
        Me.BtnValueMinus.TabIndex = 15
        Me.BtnValueMinus.UseVisualStyleBackColor = False
        '
        'BtnValueUp
        '
        Me.BtnValueUp.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnValueUp.BackgroundImage = CType(resources.GetObject("BtnValueUp.BackgroundImage"), System.Drawing.Image)
        Me.BtnValueUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnValueUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnValueUp.Location = New System.Drawing.Point(3, 3)
        Me.BtnValueUp.Name = "BtnValueUp"
        Me.BtnValueUp.Size = New System.Drawing.Size(19, 21)
        Me.BtnValueUp.TabIndex = 16
        Me.BtnValueUp.UseVisualStyleBackColor = False
        '
        'cmbPicReplaceTime
        '
        Me.cmbPicReplaceTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPicReplaceTime.FormattingEnabled = True
        Me.cmbPicReplaceTime.Location = New System.Drawing.Point(85, 9)
        Me.cmbPicReplaceTime.Name = "cmbPicReplaceTime"
        Me.cmbPicReplaceTime.Size = New System.Drawing.Size(10, 21)
        Me.cmbPicReplaceTime.TabIndex = 15
        '
        'TabApps
        '
        Me.TabApps.Controls.Add(Me.PnlApps)
        Me.TabApps.Location = New System.Drawing.Point(4, 22)
        Me.TabApps.Name = "TabApps"
        Me.TabApps.Padding = New System.Windows.Forms.Padding(3)
        Me.TabApps.Size = New System.Drawing.Size(341, 39)
        Me.TabApps.TabIndex = 4
        Me.TabApps.Text = "תוכניות"
        Me.TabApps.UseVisualStyleBackColor = True
        '
        'PnlApps
        '
        Me.PnlApps.BackColor = System.Drawing.Color.LightSkyBlue
        Me.PnlApps.Controls.Add(Me.TlpApplication)
        Me.PnlApps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlApps.Location = New System.Drawing.Point(3, 3)
        Me.PnlApps.Name = "PnlApps"
        Me.PnlApps.Size = New System.Drawing.Size(335, 33)
        Me.PnlApps.TabIndex = 0
        '
        'TlpApplication
        '
        Me.TlpApplication.ColumnCount = 11
        Me.TlpApplication.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.8129745!))
        Me.TlpApplication.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.07246!))
        Me.TlpApplication.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.251898!))
        Me.TlpApplication.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.07246!))
        Me.TlpApplication.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.251898!))
        Me.TlpApplication.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.07246!))
        Me.TlpApplication.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.251898!))
        Me.TlpApplication.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.07246!))
        Me.TlpApplication.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.256044!))
        Me.TlpApplication.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.07246!))
        Me.TlpApplication.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.8129745!))
        Me.TlpApplication.Controls.Add(Me.BtnCalendar, 7, 0)
        Me.TlpApplication.Controls.Add(Me.BtnYearCalendar, 9, 0)
        Me.TlpApplication.Controls.Add(Me.btnShowHistory, 5, 0)
        Me.TlpApplication.Controls.Add(Me.BtnShowVid, 1, 0)
        Me.TlpApplication.Controls.Add(Me.BtnShowPic, 3, 0)
        Me.TlpApplication.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpApplication.Location = New System.Drawing.Point(0, 0)
        Me.TlpApplication.Name = "TlpApplication"
        Me.TlpApplication.RowCount = 1
        Me.TlpApplication.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpApplication.Size = New System.Drawing.Size(335, 33)
        Me.TlpApplication.TabIndex = 5
        '
        'BtnCalendar
        '
        Me.BtnCalendar.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnCalendar.BackgroundImage = CType(resources.GetObject("BtnCalendar.BackgroundImage"), System.Drawing.Image)
        Me.BtnCalendar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnCalendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCalendar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
End Class
