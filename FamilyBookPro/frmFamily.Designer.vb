Partial Class frmFamily
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFamily))
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpTopUp = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnSaveOrEdit = New System.Windows.Forms.Button()
        Me.BtnHome = New System.Windows.Forms.Button()
        Me.BtnBack = New System.Windows.Forms.Button()
        Me.lblError = New System.Windows.Forms.Label()
        Me.PicBiger = New System.Windows.Forms.PictureBox()
        Me.PnlLine = New System.Windows.Forms.Panel()
        Me.PnlTop = New System.Windows.Forms.Panel()
        Me.PnlRemoveLink = New System.Windows.Forms.Panel()
        Me.tlpAddOrRemoveLinkSolveConflictTop = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpAddOrRemoveLinkSolveConflict = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnConflictPrevies = New System.Windows.Forms.Button()
        Me.RBtn2user = New System.Windows.Forms.RadioButton()
        Me.RBtn1user = New System.Windows.Forms.RadioButton()
        Me.BtnConflictNext = New System.Windows.Forms.Button()
        Me.lblSolveConflict = New System.Windows.Forms.Label()
        Me.lblSolveConflicts = New System.Windows.Forms.Label()
        Me.lblSolveConflictPress = New System.Windows.Forms.Label()
        Me.tlpAddOrRemoveLink = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl1Fam = New System.Windows.Forms.Label()
        Me.lblRemoveLinkedFam = New System.Windows.Forms.Label()
        Me.lbl1famUp = New System.Windows.Forms.Label()
        Me.lbl2famUp = New System.Windows.Forms.Label()
        Me.lbl2Fam = New System.Windows.Forms.Label()
        Me.tlpAddOrRemoveLinkCmd = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnRemoveLinkedFamNO = New System.Windows.Forms.Button()
        Me.BtnRemoveLinkedFamYes = New System.Windows.Forms.Button()
        Me.lbl1userUp = New System.Windows.Forms.Label()
        Me.lbl2userUp = New System.Windows.Forms.Label()
        Me.LblParentNameIs = New System.Windows.Forms.Label()
        Me.LblParentNameIsChange = New System.Windows.Forms.Label()
        Me.TlpChild = New System.Windows.Forms.TableLayoutPanel()
        Me.TlPnlParents = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpParentsInfo = New System.Windows.Forms.TableLayoutPanel()
        Me.PnlError = New System.Windows.Forms.Panel()
        Me.lblHebDateExample1 = New System.Windows.Forms.Label()
        Me.lblHebDateExample2 = New System.Windows.Forms.Label()
        Me.lblHebDateExample3 = New System.Windows.Forms.Label()
        Me.BtnConvertGtoH = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PicAba = New System.Windows.Forms.PictureBox()
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.lblFatherName = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblMotherName = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ChkShowBothFam = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblOldFamilyName = New System.Windows.Forms.Label()
        Me.lblFamilyName = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblShowBothFam = New System.Windows.Forms.Label()
        Me.TlpFamilyName = New System.Windows.Forms.TableLayoutPanel()
        Me.txtOldFamilyName = New System.Windows.Forms.TextBox()
        Me.txtFamilyName = New System.Windows.Forms.TextBox()
        Me.lblWedDate = New System.Windows.Forms.Label()
        Me.lblHebWedDate = New System.Windows.Forms.Label()
        Me.txtHebWedDate = New System.Windows.Forms.TextBox()
        Me.PnlFatherDate = New System.Windows.Forms.Panel()
        Me.lblFatherDate = New System.Windows.Forms.Label()
        Me.txtFatherDate = New System.Windows.Forms.MaskedTextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PnlMotherDate = New System.Windows.Forms.Panel()
        Me.lblMotherDate = New System.Windows.Forms.Label()
        Me.txtMotherDate = New System.Windows.Forms.MaskedTextBox()
        Me.PnlMotherPlus = New System.Windows.Forms.Panel()
        Me.txtMotherName = New System.Windows.Forms.TextBox()
        Me.PnlHebEng = New System.Windows.Forms.Panel()
        Me.RBtnAnd = New System.Windows.Forms.RadioButton()
        Me.RBtnVe = New System.Windows.Forms.RadioButton()
        Me.PicIma = New System.Windows.Forms.PictureBox()
        Me.txtWedDate = New System.Windows.Forms.MaskedTextBox()
        Me.BtnConvertHtoG = New System.Windows.Forms.Button()
        Me.PnlOnParents = New System.Windows.Forms.Panel()
        Me.TlpDownSettings = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnShowChild = New System.Windows.Forms.Button()
        Me.PnlMoreSettings = New System.Windows.Forms.Panel()
        Me.PnlMoreSettingShow = New System.Windows.Forms.Panel()
        Me.PnlSetAll = New System.Windows.Forms.Panel()
        Me.BtnMoreSettings = New System.Windows.Forms.Button()
        Me.TlpSetAll = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpParentDivorse = New System.Windows.Forms.TableLayoutPanel()
        Me.chkFather = New System.Windows.Forms.CheckBox()
        Me.CmbGrosaFamilyShowOrder = New System.Windows.Forms.ComboBox()
        Me.CmbGarosFamilyShowOrder = New System.Windows.Forms.ComboBox()
        Me.chkMother = New System.Windows.Forms.CheckBox()
        Me.tlpSecoundFamatherOrMother = New System.Windows.Forms.TableLayoutPanel()
        Me.chkOneFather = New System.Windows.Forms.CheckBox()
        Me.chkOneMother = New System.Windows.Forms.CheckBox()
        Me.TlpParentsDivorse = New System.Windows.Forms.TableLayoutPanel()
        Me.txtDivorseDate = New System.Windows.Forms.MaskedTextBox()
        Me.lblDivorceFromYearTxt = New System.Windows.Forms.Label()
        Me.rbtDivorse = New System.Windows.Forms.CheckBox()
        Me.rbtWidow = New System.Windows.Forms.CheckBox()
        Me.ChkSecoundMerried = New System.Windows.Forms.CheckBox()
        Me.lblOneParent = New System.Windows.Forms.Label()
        Me.TlpGarosShow = New System.Windows.Forms.TableLayoutPanel()
        Me.ChkShowGarosChilds = New System.Windows.Forms.CheckBox()
        Me.ChkShowGrosaChilds = New System.Windows.Forms.CheckBox()
        Me.TlpChildNum = New System.Windows.Forms.TableLayoutPanel()
        Me.ListBox1 = New System.Windows.Forms.ComboBox()
        Me.lblChildNum = New System.Windows.Forms.Label()
        Me.lblParentsTitle = New System.Windows.Forms.Label()
        Me.PnlNewOrExistFamily = New System.Windows.Forms.Panel()
        Me.lblNewOrExistFamilyTop = New System.Windows.Forms.Label()
        Me.lblNewOrExistFamilyUnder = New System.Windows.Forms.Label()
        Me.BtnExistFam = New System.Windows.Forms.Button()
        Me.BtnNewFam = New System.Windows.Forms.Button()
        Me.PnlDown = New System.Windows.Forms.Panel()
        Me.PicAstrixEng = New System.Windows.Forms.PictureBox()
        Me.LblDown = New System.Windows.Forms.Label()
        Me.PicAstrixHeb = New System.Windows.Forms.PictureBox()
        Me.TmrMessage = New System.Windows.Forms.Timer(Me.components)
        Me.PnlEditOptions = New System.Windows.Forms.Panel()
        Me.tlpOptionsEdit = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnEditChildInf = New System.Windows.Forms.Button()
        Me.BtnSpecialOptions = New System.Windows.Forms.Button()
        Me.lblChooseEditOption = New System.Windows.Forms.Label()
        Me.BtnChangeChildOrder = New System.Windows.Forms.Button()
        Me.BtnChangeChildNum = New System.Windows.Forms.Button()
        Me.BtnEditFam = New System.Windows.Forms.Button()
        Me.PnlMin = New System.Windows.Forms.Panel()
        Me.TlpMin = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpMinSet = New System.Windows.Forms.TableLayoutPanel()
        Me.RBtnMale = New System.Windows.Forms.RadioButton()
        Me.RBtnFeMale = New System.Windows.Forms.RadioButton()
        Me.lblSetMIn = New System.Windows.Forms.Label()
        Me.BtnContinu = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TlpTop.SuspendLayout()
        Me.TlpTopUp.SuspendLayout()
        CType(Me.PicBiger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTop.SuspendLayout()
        Me.PnlRemoveLink.SuspendLayout()
        Me.tlpAddOrRemoveLinkSolveConflictTop.SuspendLayout()
        Me.tlpAddOrRemoveLinkSolveConflict.SuspendLayout()
        Me.tlpAddOrRemoveLink.SuspendLayout()
        Me.tlpAddOrRemoveLinkCmd.SuspendLayout()
        Me.TlPnlParents.SuspendLayout()
        Me.TlpParentsInfo.SuspendLayout()
        Me.PnlError.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicAba, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TlpFamilyName.SuspendLayout()
        Me.PnlFatherDate.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlMotherDate.SuspendLayout()
        Me.PnlMotherPlus.SuspendLayout()
        Me.PnlHebEng.SuspendLayout()
        CType(Me.PicIma, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlOnParents.SuspendLayout()
        Me.TlpDownSettings.SuspendLayout()
        Me.PnlMoreSettings.SuspendLayout()
        Me.PnlMoreSettingShow.SuspendLayout()
        Me.PnlSetAll.SuspendLayout()
        Me.TlpSetAll.SuspendLayout()
        Me.tlpParentDivorse.SuspendLayout()
        Me.tlpSecoundFamatherOrMother.SuspendLayout()
        Me.TlpParentsDivorse.SuspendLayout()
        Me.TlpGarosShow.SuspendLayout()
        Me.TlpChildNum.SuspendLayout()
        Me.PnlNewOrExistFamily.SuspendLayout()
        Me.PnlDown.SuspendLayout()
        CType(Me.PicAstrixEng, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicAstrixHeb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlEditOptions.SuspendLayout()
        Me.tlpOptionsEdit.SuspendLayout()
        Me.PnlMin.SuspendLayout()
        Me.TlpMin.SuspendLayout()
        Me.TlpMinSet.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlpTop
        '
        Me.TlpTop.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.TlpTopUp, 0, 0)
        Me.TlpTop.Controls.Add(Me.PnlLine, 0, 1)
        Me.TlpTop.Controls.Add(Me.PnlTop, 0, 2)
        Me.TlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTop.Location = New System.Drawing.Point(0, 0)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 3
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 99.0!))
        Me.TlpTop.Size = New System.Drawing.Size(416, 627)
        Me.TlpTop.TabIndex = 0
        '
        'TlpTopUp
        '
        Me.TlpTopUp.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TlpTopUp.ColumnCount = 5
        Me.TlpTopUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpTopUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.23077!))
        Me.TlpTopUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.53846!))
        Me.TlpTopUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.23077!))
        Me.TlpTopUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 86.0!))
        Me.TlpTopUp.Controls.Add(Me.BtnSaveOrEdit, 2, 0)
        Me.TlpTopUp.Controls.Add(Me.BtnHome, 4, 0)
        Me.TlpTopUp.Controls.Add(Me.BtnBack, 0, 0)
        Me.TlpTopUp.Controls.Add(Me.lblError, 3, 0)
        Me.TlpTopUp.Controls.Add(Me.PicBiger, 1, 0)
        Me.TlpTopUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTopUp.Location = New System.Drawing.Point(3, 3)
        Me.TlpTopUp.Name = "TlpTopUp"
        Me.TlpTopUp.RowCount = 1
        Me.TlpTopUp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTopUp.Size = New System.Drawing.Size(410, 69)
        Me.TlpTopUp.TabIndex = 0
        '
        'BtnSaveOrEdit
        '
        Me.BtnSaveOrEdit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSaveOrEdit.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnSaveOrEdit.BackgroundImage = CType(resources.GetObject("BtnSaveOrEdit.BackgroundImage"), System.Drawing.Image)
        Me.BtnSaveOrEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSaveOrEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSaveOrEdit.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSaveOrEdit.Location = New System.Drawing.Point(164, 3)
        Me.BtnSaveOrEdit.Name = "BtnSaveOrEdit"
        Me.BtnSaveOrEdit.Size = New System.Drawing.Size(99, 63)
        Me.BtnSaveOrEdit.TabIndex = 7
        Me.BtnSaveOrEdit.Text = "עדכון"
        Me.BtnSaveOrEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSaveOrEdit.UseVisualStyleBackColor = False
        Me.BtnSaveOrEdit.Visible = False
        '
        'BtnHome
        '
        Me.BtnHome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHome.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnHome.BackgroundImage = CType(resources.GetObject("BtnHome.BackgroundImage"), System.Drawing.Image)
        Me.BtnHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHome.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnHome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHome.Location = New System.Drawing.Point(3, 3)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Size = New System.Drawing.Size(81, 63)
        Me.BtnHome.TabIndex = 6
        Me.BtnHome.Text = "Home"
        Me.BtnHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHome.UseVisualStyleBackColor = False
        '
        'BtnBack
        '
        Me.BtnBack.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnBack.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnBack.BackgroundImage = CType(resources.GetObject("BtnBack.BackgroundImage"), System.Drawing.Image)
        Me.BtnBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBack.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnBack.Location = New System.Drawing.Point(343, 3)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(64, 63)
        Me.BtnBack.TabIndex = 8
        Me.BtnBack.Text = "חזור"
        Me.BtnBack.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnBack.UseVisualStyleBackColor = False
        Me.BtnBack.Visible = False
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.lblError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblError.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblError.Location = New System.Drawing.Point(90, 0)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(68, 69)
        Me.lblError.TabIndex = 10
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicBiger
        '
        Me.PicBiger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBiger.Location = New System.Drawing.Point(269, 3)
        Me.PicBiger.Name = "PicBiger"
        Me.PicBiger.Size = New System.Drawing.Size(68, 63)
        Me.PicBiger.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBiger.TabIndex = 11
        Me.PicBiger.TabStop = False
        '
        'PnlLine
        '
        Me.PnlLine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlLine.Location = New System.Drawing.Point(3, 78)
        Me.PnlLine.Name = "PnlLine"
        Me.PnlLine.Size = New System.Drawing.Size(410, 1)
        Me.PnlLine.TabIndex = 2
        '
        'PnlTop
        '
        Me.PnlTop.Controls.Add(Me.PnlRemoveLink)
        Me.PnlTop.Controls.Add(Me.TlpChild)
        Me.PnlTop.Controls.Add(Me.TlPnlParents)
        Me.PnlTop.Controls.Add(Me.PnlNewOrExistFamily)
        Me.PnlTop.Controls.Add(Me.PnlDown)
        Me.PnlTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlTop.Location = New System.Drawing.Point(3, 83)
        Me.PnlTop.Name = "PnlTop"
        Me.PnlTop.Size = New System.Drawing.Size(410, 541)
        Me.PnlTop.TabIndex = 1
        '
        'PnlRemoveLink
        '
        Me.PnlRemoveLink.Controls.Add(Me.tlpAddOrRemoveLinkSolveConflictTop)
        Me.PnlRemoveLink.Controls.Add(Me.tlpAddOrRemoveLink)
        Me.PnlRemoveLink.Location = New System.Drawing.Point(324, 110)
        Me.PnlRemoveLink.Name = "PnlRemoveLink"
        Me.PnlRemoveLink.Size = New System.Drawing.Size(410, 363)
        Me.PnlRemoveLink.TabIndex = 7
        Me.PnlRemoveLink.Visible = False
        '
        'tlpAddOrRemoveLinkSolveConflictTop
        '
        Me.tlpAddOrRemoveLinkSolveConflictTop.ColumnCount = 1
        Me.tlpAddOrRemoveLinkSolveConflictTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAddOrRemoveLinkSolveConflictTop.Controls.Add(Me.tlpAddOrRemoveLinkSolveConflict, 0, 3)
        Me.tlpAddOrRemoveLinkSolveConflictTop.Controls.Add(Me.lblSolveConflict, 0, 2)
        Me.tlpAddOrRemoveLinkSolveConflictTop.Controls.Add(Me.lblSolveConflicts, 0, 0)
        Me.tlpAddOrRemoveLinkSolveConflictTop.Controls.Add(Me.lblSolveConflictPress, 0, 1)
        Me.tlpAddOrRemoveLinkSolveConflictTop.Location = New System.Drawing.Point(68, 32)
        Me.tlpAddOrRemoveLinkSolveConflictTop.Name = "tlpAddOrRemoveLinkSolveConflictTop"
        Me.tlpAddOrRemoveLinkSolveConflictTop.RowCount = 4
        Me.tlpAddOrRemoveLinkSolveConflictTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpAddOrRemoveLinkSolveConflictTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpAddOrRemoveLinkSolveConflictTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpAddOrRemoveLinkSolveConflictTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAddOrRemoveLinkSolveConflictTop.Size = New System.Drawing.Size(240, 320)
        Me.tlpAddOrRemoveLinkSolveConflictTop.TabIndex = 2
        Me.tlpAddOrRemoveLinkSolveConflictTop.Visible = False
        '
        'tlpAddOrRemoveLinkSolveConflict
        '
        Me.tlpAddOrRemoveLinkSolveConflict.ColumnCount = 2
        Me.tlpAddOrRemoveLinkSolveConflict.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAddOrRemoveLinkSolveConflict.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAddOrRemoveLinkSolveConflict.Controls.Add(Me.BtnConflictPrevies, 0, 2)
        Me.tlpAddOrRemoveLinkSolveConflict.Controls.Add(Me.RBtn2user, 1, 0)
        Me.tlpAddOrRemoveLinkSolveConflict.Controls.Add(Me.RBtn1user, 0, 0)
        Me.tlpAddOrRemoveLinkSolveConflict.Controls.Add(Me.BtnConflictNext, 1, 2)
        Me.tlpAddOrRemoveLinkSolveConflict.Location = New System.Drawing.Point(3, 163)
        Me.tlpAddOrRemoveLinkSolveConflict.Name = "tlpAddOrRemoveLinkSolveConflict"
        Me.tlpAddOrRemoveLinkSolveConflict.RowCount = 3
        Me.tlpAddOrRemoveLinkSolveConflict.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.tlpAddOrRemoveLinkSolveConflict.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpAddOrRemoveLinkSolveConflict.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAddOrRemoveLinkSolveConflict.Size = New System.Drawing.Size(234, 154)
        Me.tlpAddOrRemoveLinkSolveConflict.TabIndex = 1
        '
        'BtnConflictPrevies
        '
        Me.BtnConflictPrevies.BackgroundImage = CType(resources.GetObject("BtnConflictPrevies.BackgroundImage"), System.Drawing.Image)
        Me.BtnConflictPrevies.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnConflictPrevies.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnConflictPrevies.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnConflictPrevies.Enabled = False
        Me.BtnConflictPrevies.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnConflictPrevies.Location = New System.Drawing.Point(120, 79)
        Me.BtnConflictPrevies.Name = "BtnConflictPrevies"
        Me.BtnConflictPrevies.Size = New System.Drawing.Size(111, 72)
        Me.BtnConflictPrevies.TabIndex = 1
        Me.BtnConflictPrevies.Text = "חזור"
        Me.BtnConflictPrevies.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnConflictPrevies.UseVisualStyleBackColor = True
        Me.BtnConflictPrevies.Visible = False
        '
        'RBtn2user
        '
        Me.RBtn2user.AutoSize = True
        Me.RBtn2user.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RBtn2user.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RBtn2user.Location = New System.Drawing.Point(3, 3)
        Me.RBtn2user.Name = "RBtn2user"
        Me.RBtn2user.Size = New System.Drawing.Size(111, 47)
        Me.RBtn2user.TabIndex = 2
        Me.RBtn2user.TabStop = True
        Me.RBtn2user.UseVisualStyleBackColor = True
        '
        'RBtn1user
        '
        Me.RBtn1user.AutoSize = True
        Me.RBtn1user.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RBtn1user.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RBtn1user.Location = New System.Drawing.Point(120, 3)
        Me.RBtn1user.Name = "RBtn1user"
        Me.RBtn1user.Size = New System.Drawing.Size(111, 47)
        Me.RBtn1user.TabIndex = 3
        Me.RBtn1user.TabStop = True
        Me.RBtn1user.UseVisualStyleBackColor = True
        '
        'BtnConflictNext
        '
        Me.BtnConflictNext.BackgroundImage = CType(resources.GetObject("BtnConflictNext.BackgroundImage"), System.Drawing.Image)
        Me.BtnConflictNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnConflictNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnConflictNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnConflictNext.Enabled = False
        Me.BtnConflictNext.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnConflictNext.Location = New System.Drawing.Point(3, 79)
        Me.BtnConflictNext.Name = "BtnConflictNext"
        Me.BtnConflictNext.Size = New System.Drawing.Size(111, 72)
        Me.BtnConflictNext.TabIndex = 0
        Me.BtnConflictNext.Text = "הבא"
        Me.BtnConflictNext.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnConflictNext.UseVisualStyleBackColor = True
        Me.BtnConflictNext.Visible = False
        '
        'lblSolveConflict
        '
        Me.lblSolveConflict.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSolveConflict.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSolveConflict.Location = New System.Drawing.Point(3, 96)
        Me.lblSolveConflict.Name = "lblSolveConflict"
        Me.lblSolveConflict.Size = New System.Drawing.Size(234, 64)
        Me.lblSolveConflict.TabIndex = 2
        Me.lblSolveConflict.Text = "סוג"
        Me.lblSolveConflict.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSolveConflicts
        '
        Me.lblSolveConflicts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSolveConflicts.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSolveConflicts.Location = New System.Drawing.Point(3, 0)
        Me.lblSolveConflicts.Name = "lblSolveConflicts"
        Me.lblSolveConflicts.Size = New System.Drawing.Size(234, 64)
        Me.lblSolveConflicts.TabIndex = 3
        Me.lblSolveConflicts.Text = "פתור קונפליקט"
        Me.lblSolveConflicts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSolveConflictPress
        '
        Me.lblSolveConflictPress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSolveConflictPress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSolveConflictPress.Location = New System.Drawing.Point(3, 64)
        Me.lblSolveConflictPress.Name = "lblSolveConflictPress"
        Me.lblSolveConflictPress.Size = New System.Drawing.Size(234, 32)
        Me.lblSolveConflictPress.TabIndex = 4
        Me.lblSolveConflictPress.Text = "לחץ לבחירה"
        Me.lblSolveConflictPress.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tlpAddOrRemoveLink
        '
        Me.tlpAddOrRemoveLink.ColumnCount = 1
        Me.tlpAddOrRemoveLink.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAddOrRemoveLink.Controls.Add(Me.lbl1Fam, 0, 5)
        Me.tlpAddOrRemoveLink.Controls.Add(Me.lblRemoveLinkedFam, 0, 2)
        Me.tlpAddOrRemoveLink.Controls.Add(Me.lbl1famUp, 0, 4)
        Me.tlpAddOrRemoveLink.Controls.Add(Me.lbl2famUp, 0, 7)
        Me.tlpAddOrRemoveLink.Controls.Add(Me.lbl2Fam, 0, 8)
        Me.tlpAddOrRemoveLink.Controls.Add(Me.tlpAddOrRemoveLinkCmd, 0, 9)
        Me.tlpAddOrRemoveLink.Controls.Add(Me.lbl1userUp, 0, 3)
        Me.tlpAddOrRemoveLink.Controls.Add(Me.lbl2userUp, 0, 6)
        Me.tlpAddOrRemoveLink.Controls.Add(Me.LblParentNameIs, 0, 0)
        Me.tlpAddOrRemoveLink.Controls.Add(Me.LblParentNameIsChange, 0, 1)
        Me.tlpAddOrRemoveLink.Location = New System.Drawing.Point(10, 13)
        Me.tlpAddOrRemoveLink.Name = "tlpAddOrRemoveLink"
        Me.tlpAddOrRemoveLink.RowCount = 10
        Me.tlpAddOrRemoveLink.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.966777!))
        Me.tlpAddOrRemoveLink.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.976744!))
        Me.tlpAddOrRemoveLink.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.45847!))
        Me.tlpAddOrRemoveLink.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.983388!))
        Me.tlpAddOrRemoveLink.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.305647!))
        Me.tlpAddOrRemoveLink.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.62791!))
        Me.tlpAddOrRemoveLink.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.983388!))
        Me.tlpAddOrRemoveLink.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.305647!))
        Me.tlpAddOrRemoveLink.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.62791!))
        Me.tlpAddOrRemoveLink.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.76412!))
        Me.tlpAddOrRemoveLink.Size = New System.Drawing.Size(388, 341)
        Me.tlpAddOrRemoveLink.TabIndex = 0
        '
        'lbl1Fam
        '
        Me.lbl1Fam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl1Fam.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lbl1Fam.Location = New System.Drawing.Point(3, 142)
        Me.lbl1Fam.Name = "lbl1Fam"
        Me.lbl1Fam.Size = New System.Drawing.Size(382, 39)
        Me.lbl1Fam.TabIndex = 10
        Me.lbl1Fam.Text = "משפחה"
        Me.lbl1Fam.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRemoveLinkedFam
        '
        Me.lblRemoveLinkedFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRemoveLinkedFam.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblRemoveLinkedFam.Location = New System.Drawing.Point(3, 56)
        Me.lblRemoveLinkedFam.Name = "lblRemoveLinkedFam"
        Me.lblRemoveLinkedFam.Size = New System.Drawing.Size(382, 42)
        Me.lblRemoveLinkedFam.TabIndex = 8
        Me.lblRemoveLinkedFam.Text = "האם להסיר את הקישור בין המשפחות?"
        Me.lblRemoveLinkedFam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl1famUp
        '
        Me.lbl1famUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl1famUp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lbl1famUp.Location = New System.Drawing.Point(3, 114)
        Me.lbl1famUp.Name = "lbl1famUp"
        Me.lbl1famUp.Size = New System.Drawing.Size(382, 28)
        Me.lbl1famUp.TabIndex = 13
        Me.lbl1famUp.Text = "בין משפחת"
        Me.lbl1famUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl2famUp
        '
        Me.lbl2famUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl2famUp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lbl2famUp.Location = New System.Drawing.Point(3, 197)
        Me.lbl2famUp.Name = "lbl2famUp"
        Me.lbl2famUp.Size = New System.Drawing.Size(382, 28)
        Me.lbl2famUp.TabIndex = 12
        Me.lbl2famUp.Text = "למשפחת"
        Me.lbl2famUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl2Fam
        '
        Me.lbl2Fam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl2Fam.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lbl2Fam.Location = New System.Drawing.Point(3, 225)
        Me.lbl2Fam.Name = "lbl2Fam"
        Me.lbl2Fam.Size = New System.Drawing.Size(382, 39)
        Me.lbl2Fam.TabIndex = 11
        Me.lbl2Fam.Text = "משפחה"
        Me.lbl2Fam.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tlpAddOrRemoveLinkCmd
        '
        Me.tlpAddOrRemoveLinkCmd.ColumnCount = 2
        Me.tlpAddOrRemoveLinkCmd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAddOrRemoveLinkCmd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAddOrRemoveLinkCmd.Controls.Add(Me.BtnRemoveLinkedFamNO, 0, 0)
        Me.tlpAddOrRemoveLinkCmd.Controls.Add(Me.BtnRemoveLinkedFamYes, 1, 0)
        Me.tlpAddOrRemoveLinkCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpAddOrRemoveLinkCmd.Location = New System.Drawing.Point(3, 267)
        Me.tlpAddOrRemoveLinkCmd.Name = "tlpAddOrRemoveLinkCmd"
        Me.tlpAddOrRemoveLinkCmd.RowCount = 1
        Me.tlpAddOrRemoveLinkCmd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAddOrRemoveLinkCmd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 71.0!))
        Me.tlpAddOrRemoveLinkCmd.Size = New System.Drawing.Size(382, 71)
        Me.tlpAddOrRemoveLinkCmd.TabIndex = 14
        '
        'BtnRemoveLinkedFamNO
        '
        Me.BtnRemoveLinkedFamNO.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnRemoveLinkedFamNO.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnRemoveLinkedFamNO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnRemoveLinkedFamNO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRemoveLinkedFamNO.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnRemoveLinkedFamNO.Location = New System.Drawing.Point(210, 5)
        Me.BtnRemoveLinkedFamNO.Name = "BtnRemoveLinkedFamNO"
        Me.BtnRemoveLinkedFamNO.Size = New System.Drawing.Size(154, 60)
        Me.BtnRemoveLinkedFamNO.TabIndex = 7
        Me.BtnRemoveLinkedFamNO.Text = "לא"
        Me.BtnRemoveLinkedFamNO.UseVisualStyleBackColor = False
        '
        'BtnRemoveLinkedFamYes
        '
        Me.BtnRemoveLinkedFamYes.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnRemoveLinkedFamYes.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnRemoveLinkedFamYes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnRemoveLinkedFamYes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRemoveLinkedFamYes.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnRemoveLinkedFamYes.Location = New System.Drawing.Point(45, 5)
        Me.BtnRemoveLinkedFamYes.Name = "BtnRemoveLinkedFamYes"
        Me.BtnRemoveLinkedFamYes.Size = New System.Drawing.Size(101, 60)
        Me.BtnRemoveLinkedFamYes.TabIndex = 9
        Me.BtnRemoveLinkedFamYes.Text = "הסר"
        Me.BtnRemoveLinkedFamYes.UseVisualStyleBackColor = False
        '
        'lbl1userUp
        '
        Me.lbl1userUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl1userUp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lbl1userUp.Location = New System.Drawing.Point(3, 98)
        Me.lbl1userUp.Name = "lbl1userUp"
        Me.lbl1userUp.Size = New System.Drawing.Size(382, 16)
        Me.lbl1userUp.TabIndex = 15
        Me.lbl1userUp.Text = "משתמש"
        Me.lbl1userUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl2userUp
        '
        Me.lbl2userUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl2userUp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lbl2userUp.Location = New System.Drawing.Point(3, 181)
        Me.lbl2userUp.Name = "lbl2userUp"
        Me.lbl2userUp.Size = New System.Drawing.Size(382, 16)
        Me.lbl2userUp.TabIndex = 16
        Me.lbl2userUp.Text = "משתמש"
        Me.lbl2userUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblParentNameIs
        '
        Me.LblParentNameIs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblParentNameIs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblParentNameIs.ForeColor = System.Drawing.Color.Red
        Me.LblParentNameIs.Location = New System.Drawing.Point(3, 0)
        Me.LblParentNameIs.Name = "LblParentNameIs"
        Me.LblParentNameIs.Size = New System.Drawing.Size(382, 33)
        Me.LblParentNameIs.TabIndex = 17
        Me.LblParentNameIs.Text = "שם ההורה הוא שקובע"
        Me.LblParentNameIs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblParentNameIsChange
        '
        Me.LblParentNameIsChange.AutoSize = True
        Me.LblParentNameIsChange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblParentNameIsChange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblParentNameIsChange.ForeColor = System.Drawing.Color.Red
        Me.LblParentNameIsChange.Location = New System.Drawing.Point(3, 33)
        Me.LblParentNameIsChange.Name = "LblParentNameIsChange"
        Me.LblParentNameIsChange.Size = New System.Drawing.Size(382, 23)
        Me.LblParentNameIsChange.TabIndex = 18
        Me.LblParentNameIsChange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpChild
        '
        Me.TlpChild.ColumnCount = 7
        Me.TlpChild.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.09384!))
        Me.TlpChild.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.059712!))
        Me.TlpChild.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.538386!))
        Me.TlpChild.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.817681!))
        Me.TlpChild.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.25591!))
        Me.TlpChild.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.18767!))
        Me.TlpChild.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0468!))
        Me.TlpChild.Location = New System.Drawing.Point(316, 15)
        Me.TlpChild.Name = "TlpChild"
        Me.TlpChild.RowCount = 21
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.999998!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.699999!))
        Me.TlpChild.Size = New System.Drawing.Size(403, 517)
        Me.TlpChild.TabIndex = 6
        '
        'TlPnlParents
        '
        Me.TlPnlParents.ColumnCount = 1
        Me.TlPnlParents.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 404.0!))
        Me.TlPnlParents.Controls.Add(Me.TlpParentsInfo, 0, 2)
        Me.TlPnlParents.Controls.Add(Me.PnlOnParents, 0, 3)
        Me.TlPnlParents.Controls.Add(Me.lblParentsTitle, 0, 1)
        Me.TlPnlParents.Location = New System.Drawing.Point(0, -16)
        Me.TlPnlParents.Name = "TlPnlParents"
        Me.TlPnlParents.RowCount = 4
        Me.TlPnlParents.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TlPnlParents.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TlPnlParents.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 309.0!))
        Me.TlPnlParents.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.TlPnlParents.Size = New System.Drawing.Size(400, 548)
        Me.TlPnlParents.TabIndex = 5
        '
        'TlpParentsInfo
        '
        Me.TlpParentsInfo.ColumnCount = 6
        Me.TlpParentsInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.122522!))
        Me.TlpParentsInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.55308!))
        Me.TlpParentsInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.048683!))
        Me.TlpParentsInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.81759!))
        Me.TlpParentsInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.192375!))
        Me.TlpParentsInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.26575!))
        Me.TlpParentsInfo.Controls.Add(Me.PnlError, 5, 5)
        Me.TlpParentsInfo.Controls.Add(Me.BtnConvertGtoH, 4, 5)
        Me.TlpParentsInfo.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TlpParentsInfo.Controls.Add(Me.PicAba, 4, 0)
        Me.TlpParentsInfo.Controls.Add(Me.txtFatherName, 3, 0)
        Me.TlpParentsInfo.Controls.Add(Me.lblFatherName, 1, 0)
        Me.TlpParentsInfo.Controls.Add(Me.PictureBox2, 0, 2)
        Me.TlpParentsInfo.Controls.Add(Me.lblMotherName, 1, 2)
        Me.TlpParentsInfo.Controls.Add(Me.Panel3, 4, 3)
        Me.TlpParentsInfo.Controls.Add(Me.Panel2, 1, 3)
        Me.TlpParentsInfo.Controls.Add(Me.Panel4, 5, 3)
        Me.TlpParentsInfo.Controls.Add(Me.TlpFamilyName, 3, 3)
        Me.TlpParentsInfo.Controls.Add(Me.lblWedDate, 1, 4)
        Me.TlpParentsInfo.Controls.Add(Me.lblHebWedDate, 1, 5)
        Me.TlpParentsInfo.Controls.Add(Me.txtHebWedDate, 3, 5)
        Me.TlpParentsInfo.Controls.Add(Me.PnlFatherDate, 5, 0)
        Me.TlpParentsInfo.Controls.Add(Me.Panel5, 0, 3)
        Me.TlpParentsInfo.Controls.Add(Me.PnlMotherDate, 5, 2)
        Me.TlpParentsInfo.Controls.Add(Me.PnlMotherPlus, 3, 2)
        Me.TlpParentsInfo.Controls.Add(Me.PicIma, 4, 2)
        Me.TlpParentsInfo.Controls.Add(Me.txtWedDate, 3, 4)
        Me.TlpParentsInfo.Controls.Add(Me.BtnConvertHtoG, 4, 4)
        Me.TlpParentsInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpParentsInfo.Location = New System.Drawing.Point(-1, 54)
        Me.TlpParentsInfo.Name = "TlpParentsInfo"
        Me.TlpParentsInfo.RowCount = 7
        Me.TlpParentsInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.92848!))
        Me.TlpParentsInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.4021506!))
        Me.TlpParentsInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.08065!))
        Me.TlpParentsInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 31.2452!))
        Me.TlpParentsInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.02097!))
        Me.TlpParentsInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.02096!))
        Me.TlpParentsInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.301585!))
        Me.TlpParentsInfo.Size = New System.Drawing.Size(398, 303)
        Me.TlpParentsInfo.TabIndex = 1
        '
        'PnlError
        '
        Me.PnlError.BackColor = System.Drawing.Color.LightSkyBlue
        Me.PnlError.Controls.Add(Me.lblHebDateExample1)
        Me.PnlError.Controls.Add(Me.lblHebDateExample2)
        Me.PnlError.Controls.Add(Me.lblHebDateExample3)
        Me.PnlError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlError.Location = New System.Drawing.Point(3, 236)
        Me.PnlError.Name = "PnlError"
        Me.PnlError.Size = New System.Drawing.Size(105, 39)
        Me.PnlError.TabIndex = 47
        Me.PnlError.Visible = False
        '
        'lblHebDateExample1
        '
        Me.lblHebDateExample1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblHebDateExample1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblHebDateExample1.Location = New System.Drawing.Point(3, -2)
        Me.lblHebDateExample1.Name = "lblHebDateExample1"
        Me.lblHebDateExample1.Size = New System.Drawing.Size(102, 14)
        Me.lblHebDateExample1.TabIndex = 13
        Me.lblHebDateExample1.Text = "דוגמא לת. עברי"
        Me.lblHebDateExample1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHebDateExample2
        '
        Me.lblHebDateExample2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblHebDateExample2.Location = New System.Drawing.Point(-1, 14)
        Me.lblHebDateExample2.Name = "lblHebDateExample2"
        Me.lblHebDateExample2.Size = New System.Drawing.Size(109, 11)
        Me.lblHebDateExample2.TabIndex = 12
        Me.lblHebDateExample2.Text = "ט""ו באייר תשמ""א"
        Me.lblHebDateExample2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHebDateExample3
        '
        Me.lblHebDateExample3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblHebDateExample3.Location = New System.Drawing.Point(-1, 28)
        Me.lblHebDateExample3.Name = "lblHebDateExample3"
        Me.lblHebDateExample3.Size = New System.Drawing.Size(109, 11)
        Me.lblHebDateExample3.TabIndex = 11
        Me.lblHebDateExample3.Text = "ח' באייר תש""מ"
        Me.lblHebDateExample3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnConvertGtoH
        '
        Me.BtnConvertGtoH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnConvertGtoH.BackColor = System.Drawing.Color.LightCyan
        Me.BtnConvertGtoH.BackgroundImage = CType(resources.GetObject("BtnConvertGtoH.BackgroundImage"), System.Drawing.Image)
        Me.BtnConvertGtoH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnConvertGtoH.Enabled = False
        Me.BtnConvertGtoH.Location = New System.Drawing.Point(119, 252)
        Me.BtnConvertGtoH.Name = "BtnConvertGtoH"
        Me.BtnConvertGtoH.Size = New System.Drawing.Size(21, 23)
        Me.BtnConvertGtoH.TabIndex = 46
        Me.BtnConvertGtoH.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(381, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox1.TabIndex = 32
        Me.PictureBox1.TabStop = False
        '
        'PicAba
        '
        Me.PicAba.BackgroundImage = CType(resources.GetObject("PicAba.BackgroundImage"), System.Drawing.Image)
        Me.PicAba.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicAba.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicAba.Location = New System.Drawing.Point(114, 3)
        Me.PicAba.Name = "PicAba"
        Me.PicAba.Size = New System.Drawing.Size(26, 42)
        Me.PicAba.TabIndex = 3
        Me.PicAba.TabStop = False
        '
        'txtFatherName
        '
        Me.txtFatherName.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.txtFatherName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtFatherName.Location = New System.Drawing.Point(149, 22)
        Me.txtFatherName.MaxLength = 254
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.Size = New System.Drawing.Size(126, 23)
        Me.txtFatherName.TabIndex = 0
        '
        'lblFatherName
        '
        Me.lblFatherName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFatherName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblFatherName.Location = New System.Drawing.Point(288, 25)
        Me.lblFatherName.Name = "lblFatherName"
        Me.lblFatherName.Size = New System.Drawing.Size(87, 23)
        Me.lblFatherName.TabIndex = 1
        Me.lblFatherName.Text = "שם האב"
        Me.lblFatherName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(381, 71)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'lblMotherName
        '
        Me.lblMotherName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMotherName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMotherName.Location = New System.Drawing.Point(288, 71)
        Me.lblMotherName.Name = "lblMotherName"
        Me.lblMotherName.Size = New System.Drawing.Size(87, 23)
        Me.lblMotherName.TabIndex = 6
        Me.lblMotherName.Text = "שם האם"
        Me.lblMotherName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ChkShowBothFam)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(114, 97)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel3.Size = New System.Drawing.Size(26, 88)
        Me.Panel3.TabIndex = 30
        '
        'ChkShowBothFam
        '
        Me.ChkShowBothFam.AutoSize = True
        Me.ChkShowBothFam.Enabled = False
        Me.ChkShowBothFam.Location = New System.Drawing.Point(0, 43)
        Me.ChkShowBothFam.Name = "ChkShowBothFam"
        Me.ChkShowBothFam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkShowBothFam.Size = New System.Drawing.Size(15, 14)
        Me.ChkShowBothFam.TabIndex = 30
        Me.ChkShowBothFam.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblOldFamilyName)
        Me.Panel2.Controls.Add(Me.lblFamilyName)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(288, 97)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(87, 88)
        Me.Panel2.TabIndex = 28
        '
        'lblOldFamilyName
        '
        Me.lblOldFamilyName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOldFamilyName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblOldFamilyName.Location = New System.Drawing.Point(0, 62)
        Me.lblOldFamilyName.Name = "lblOldFamilyName"
        Me.lblOldFamilyName.Size = New System.Drawing.Size(87, 23)
        Me.lblOldFamilyName.TabIndex = 8
        Me.lblOldFamilyName.Text = "שם נעורים"
        Me.lblOldFamilyName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFamilyName
        '
        Me.lblFamilyName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFamilyName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblFamilyName.Location = New System.Drawing.Point(0, 20)
        Me.lblFamilyName.Name = "lblFamilyName"
        Me.lblFamilyName.Size = New System.Drawing.Size(87, 23)
        Me.lblFamilyName.TabIndex = 7
        Me.lblFamilyName.Text = "שם משפחה"
        Me.lblFamilyName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblShowBothFam)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 97)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(105, 88)
        Me.Panel4.TabIndex = 34
        '
        'lblShowBothFam
        '
        Me.lblShowBothFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblShowBothFam.Location = New System.Drawing.Point(0, 0)
        Me.lblShowBothFam.Name = "lblShowBothFam"
        Me.lblShowBothFam.Size = New System.Drawing.Size(105, 88)
        Me.lblShowBothFam.TabIndex = 31
        Me.lblShowBothFam.Text = "הצג את שם המשפחה של שני ההורים"
        Me.lblShowBothFam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpFamilyName
        '
        Me.TlpFamilyName.ColumnCount = 1
        Me.TlpFamilyName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpFamilyName.Controls.Add(Me.txtOldFamilyName, 0, 1)
        Me.TlpFamilyName.Controls.Add(Me.txtFamilyName, 0, 0)
        Me.TlpFamilyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpFamilyName.Location = New System.Drawing.Point(146, 97)
        Me.TlpFamilyName.Name = "TlpFamilyName"
        Me.TlpFamilyName.RowCount = 2
        Me.TlpFamilyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpFamilyName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpFamilyName.Size = New System.Drawing.Size(132, 88)
        Me.TlpFamilyName.TabIndex = 0
        '
        'txtOldFamilyName
        '
        Me.txtOldFamilyName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOldFamilyName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtOldFamilyName.Location = New System.Drawing.Point(3, 62)
        Me.txtOldFamilyName.MaxLength = 254
        Me.txtOldFamilyName.Name = "txtOldFamilyName"
        Me.txtOldFamilyName.Size = New System.Drawing.Size(126, 23)
        Me.txtOldFamilyName.TabIndex = 0
        '
        'txtFamilyName
        '
        Me.txtFamilyName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFamilyName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtFamilyName.Location = New System.Drawing.Point(3, 18)
        Me.txtFamilyName.MaxLength = 254
        Me.txtFamilyName.Name = "txtFamilyName"
        Me.txtFamilyName.Size = New System.Drawing.Size(126, 23)
        Me.txtFamilyName.TabIndex = 0
        '
        'lblWedDate
        '
        Me.lblWedDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWedDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblWedDate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWedDate.Location = New System.Drawing.Point(288, 210)
        Me.lblWedDate.Name = "lblWedDate"
        Me.lblWedDate.Size = New System.Drawing.Size(87, 23)
        Me.lblWedDate.TabIndex = 36
        Me.lblWedDate.Text = "ת. נישואים"
        Me.lblWedDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHebWedDate
        '
        Me.lblHebWedDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHebWedDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblHebWedDate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHebWedDate.Location = New System.Drawing.Point(288, 255)
        Me.lblHebWedDate.Name = "lblHebWedDate"
        Me.lblHebWedDate.Size = New System.Drawing.Size(87, 23)
        Me.lblHebWedDate.TabIndex = 37
        Me.lblHebWedDate.Text = "ת. עברי"
        Me.lblHebWedDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHebWedDate
        '
        Me.txtHebWedDate.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.txtHebWedDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtHebWedDate.Location = New System.Drawing.Point(149, 252)
        Me.txtHebWedDate.MaxLength = 254
        Me.txtHebWedDate.Name = "txtHebWedDate"
        Me.txtHebWedDate.Size = New System.Drawing.Size(127, 23)
        Me.txtHebWedDate.TabIndex = 3
        '
        'PnlFatherDate
        '
        Me.PnlFatherDate.Controls.Add(Me.lblFatherDate)
        Me.PnlFatherDate.Controls.Add(Me.txtFatherDate)
        Me.PnlFatherDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFatherDate.Location = New System.Drawing.Point(3, 3)
        Me.PnlFatherDate.Name = "PnlFatherDate"
        Me.PnlFatherDate.Size = New System.Drawing.Size(105, 42)
        Me.PnlFatherDate.TabIndex = 41
        '
        'lblFatherDate
        '
        Me.lblFatherDate.AutoSize = True
        Me.lblFatherDate.Location = New System.Drawing.Point(51, 0)
        Me.lblFatherDate.Name = "lblFatherDate"
        Me.lblFatherDate.Size = New System.Drawing.Size(46, 13)
        Me.lblFatherDate.TabIndex = 28
        Me.lblFatherDate.Text = "ת. לידה"
        '
        'txtFatherDate
        '
        Me.txtFatherDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFatherDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtFatherDate.Location = New System.Drawing.Point(0, 16)
        Me.txtFatherDate.Mask = "00/00/0000"
        Me.txtFatherDate.Name = "txtFatherDate"
        Me.txtFatherDate.Size = New System.Drawing.Size(102, 23)
        Me.txtFatherDate.TabIndex = 0
        Me.txtFatherDate.ValidatingType = GetType(Date)
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.PictureBox3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(381, 97)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(14, 88)
        Me.Panel5.TabIndex = 42
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(0, 22)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox3.TabIndex = 35
        Me.PictureBox3.TabStop = False
        '
        'PnlMotherDate
        '
        Me.PnlMotherDate.Controls.Add(Me.lblMotherDate)
        Me.PnlMotherDate.Controls.Add(Me.txtMotherDate)
        Me.PnlMotherDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMotherDate.Location = New System.Drawing.Point(3, 52)
        Me.PnlMotherDate.Name = "PnlMotherDate"
        Me.PnlMotherDate.Size = New System.Drawing.Size(105, 39)
        Me.PnlMotherDate.TabIndex = 43
        '
        'lblMotherDate
        '
        Me.lblMotherDate.AutoSize = True
        Me.lblMotherDate.Location = New System.Drawing.Point(51, 1)
        Me.lblMotherDate.Name = "lblMotherDate"
        Me.lblMotherDate.Size = New System.Drawing.Size(46, 13)
        Me.lblMotherDate.TabIndex = 29
        Me.lblMotherDate.Text = "ת. לידה"
        '
        'txtMotherDate
        '
        Me.txtMotherDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMotherDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtMotherDate.Location = New System.Drawing.Point(0, 16)
        Me.txtMotherDate.Mask = "00/00/0000"
        Me.txtMotherDate.Name = "txtMotherDate"
        Me.txtMotherDate.Size = New System.Drawing.Size(102, 23)
        Me.txtMotherDate.TabIndex = 3
        Me.txtMotherDate.ValidatingType = GetType(Date)
        '
        'PnlMotherPlus
        '
        Me.PnlMotherPlus.Controls.Add(Me.txtMotherName)
        Me.PnlMotherPlus.Controls.Add(Me.PnlHebEng)
        Me.PnlMotherPlus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMotherPlus.Location = New System.Drawing.Point(146, 52)
        Me.PnlMotherPlus.Name = "PnlMotherPlus"
        Me.PnlMotherPlus.Size = New System.Drawing.Size(132, 39)
        Me.PnlMotherPlus.TabIndex = 44
        '
        'txtMotherName
        '
        Me.txtMotherName.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.txtMotherName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtMotherName.Location = New System.Drawing.Point(3, 16)
        Me.txtMotherName.MaxLength = 254
        Me.txtMotherName.Name = "txtMotherName"
        Me.txtMotherName.Size = New System.Drawing.Size(126, 23)
        Me.txtMotherName.TabIndex = 0
        '
        'PnlHebEng
        '
        Me.PnlHebEng.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlHebEng.Controls.Add(Me.RBtnAnd)
        Me.PnlHebEng.Controls.Add(Me.RBtnVe)
        Me.PnlHebEng.Location = New System.Drawing.Point(4, -2)
        Me.PnlHebEng.Name = "PnlHebEng"
        Me.PnlHebEng.Size = New System.Drawing.Size(123, 18)
        Me.PnlHebEng.TabIndex = 1
        '
        'RBtnAnd
        '
        Me.RBtnAnd.AutoSize = True
        Me.RBtnAnd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RBtnAnd.Location = New System.Drawing.Point(23, 0)
        Me.RBtnAnd.Name = "RBtnAnd"
        Me.RBtnAnd.Size = New System.Drawing.Size(48, 18)
        Me.RBtnAnd.TabIndex = 0
        Me.RBtnAnd.TabStop = True
        Me.RBtnAnd.Text = "and"
        Me.RBtnAnd.UseVisualStyleBackColor = True
        '
        'RBtnVe
        '
        Me.RBtnVe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RBtnVe.AutoSize = True
        Me.RBtnVe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RBtnVe.Location = New System.Drawing.Point(74, 0)
        Me.RBtnVe.Name = "RBtnVe"
        Me.RBtnVe.Size = New System.Drawing.Size(29, 18)
        Me.RBtnVe.TabIndex = 0
        Me.RBtnVe.TabStop = True
        Me.RBtnVe.Text = "ו"
        Me.RBtnVe.UseVisualStyleBackColor = True
        '
        'PicIma
        '
        Me.PicIma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicIma.BackgroundImage = CType(resources.GetObject("PicIma.BackgroundImage"), System.Drawing.Image)
        Me.PicIma.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicIma.Location = New System.Drawing.Point(114, 52)
        Me.PicIma.Name = "PicIma"
        Me.PicIma.Size = New System.Drawing.Size(26, 39)
        Me.PicIma.TabIndex = 4
        Me.PicIma.TabStop = False
        '
        'txtWedDate
        '
        Me.txtWedDate.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.txtWedDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtWedDate.Location = New System.Drawing.Point(167, 207)
        Me.txtWedDate.Mask = "00/00/0000"
        Me.txtWedDate.Name = "txtWedDate"
        Me.txtWedDate.Size = New System.Drawing.Size(90, 23)
        Me.txtWedDate.TabIndex = 12
        Me.txtWedDate.ValidatingType = GetType(Date)
        '
        'BtnConvertHtoG
        '
        Me.BtnConvertHtoG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnConvertHtoG.BackColor = System.Drawing.Color.LightCyan
        Me.BtnConvertHtoG.BackgroundImage = CType(resources.GetObject("BtnConvertHtoG.BackgroundImage"), System.Drawing.Image)
        Me.BtnConvertHtoG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnConvertHtoG.Enabled = False
        Me.BtnConvertHtoG.Location = New System.Drawing.Point(119, 207)
        Me.BtnConvertHtoG.Name = "BtnConvertHtoG"
        Me.BtnConvertHtoG.Size = New System.Drawing.Size(21, 23)
        Me.BtnConvertHtoG.TabIndex = 45
        Me.BtnConvertHtoG.UseVisualStyleBackColor = False
        '
        'PnlOnParents
        '
        Me.PnlOnParents.Controls.Add(Me.TlpDownSettings)
        Me.PnlOnParents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlOnParents.Location = New System.Drawing.Point(-1, 363)
        Me.PnlOnParents.Name = "PnlOnParents"
        Me.PnlOnParents.Size = New System.Drawing.Size(398, 182)
        Me.PnlOnParents.TabIndex = 1
        '
        'TlpDownSettings
        '
        Me.TlpDownSettings.ColumnCount = 3
        Me.TlpDownSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.0!))
        Me.TlpDownSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.0!))
        Me.TlpDownSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.0!))
        Me.TlpDownSettings.Controls.Add(Me.BtnShowChild, 2, 0)
        Me.TlpDownSettings.Controls.Add(Me.PnlMoreSettings, 0, 0)
        Me.TlpDownSettings.Controls.Add(Me.TlpChildNum, 1, 0)
        Me.TlpDownSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDownSettings.Location = New System.Drawing.Point(0, 0)
        Me.TlpDownSettings.Name = "TlpDownSettings"
        Me.TlpDownSettings.RowCount = 1
        Me.TlpDownSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpDownSettings.Size = New System.Drawing.Size(398, 182)
        Me.TlpDownSettings.TabIndex = 0
        '
        'BtnShowChild
        '
        Me.BtnShowChild.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnShowChild.BackgroundImage = CType(resources.GetObject("BtnShowChild.BackgroundImage"), System.Drawing.Image)
        Me.BtnShowChild.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnShowChild.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnShowChild.Enabled = False
        Me.BtnShowChild.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnShowChild.Location = New System.Drawing.Point(3, 3)
        Me.BtnShowChild.Name = "BtnShowChild"
        Me.BtnShowChild.Size = New System.Drawing.Size(71, 98)
        Me.BtnShowChild.TabIndex = 1
        Me.BtnShowChild.Text = "הצג רשימת ילדים"
        Me.BtnShowChild.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnShowChild.UseVisualStyleBackColor = False
        '
        'PnlMoreSettings
        '
        Me.PnlMoreSettings.Controls.Add(Me.PnlMoreSettingShow)
        Me.PnlMoreSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMoreSettings.Location = New System.Drawing.Point(155, 3)
        Me.PnlMoreSettings.Name = "PnlMoreSettings"
        Me.PnlMoreSettings.Size = New System.Drawing.Size(240, 176)
        Me.PnlMoreSettings.TabIndex = 3
        '
        'PnlMoreSettingShow
        '
        Me.PnlMoreSettingShow.Controls.Add(Me.PnlSetAll)
        Me.PnlMoreSettingShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMoreSettingShow.Location = New System.Drawing.Point(0, 0)
        Me.PnlMoreSettingShow.Name = "PnlMoreSettingShow"
        Me.PnlMoreSettingShow.Size = New System.Drawing.Size(240, 176)
        Me.PnlMoreSettingShow.TabIndex = 1
        '
        'PnlSetAll
        '
        Me.PnlSetAll.Controls.Add(Me.BtnMoreSettings)
        Me.PnlSetAll.Controls.Add(Me.TlpSetAll)
        Me.PnlSetAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlSetAll.Location = New System.Drawing.Point(0, 0)
        Me.PnlSetAll.Name = "PnlSetAll"
        Me.PnlSetAll.Size = New System.Drawing.Size(240, 176)
        Me.PnlSetAll.TabIndex = 5
        '
        'BtnMoreSettings
        '
        Me.BtnMoreSettings.BackgroundImage = CType(resources.GetObject("BtnMoreSettings.BackgroundImage"), System.Drawing.Image)
        Me.BtnMoreSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnMoreSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMoreSettings.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnMoreSettings.Location = New System.Drawing.Point(10, 160)
        Me.BtnMoreSettings.Name = "BtnMoreSettings"
        Me.BtnMoreSettings.Size = New System.Drawing.Size(113, 66)
        Me.BtnMoreSettings.TabIndex = 6
        Me.BtnMoreSettings.Text = "הגדרות מיוחדות"
        Me.BtnMoreSettings.UseVisualStyleBackColor = True
        '
        'TlpSetAll
        '
        Me.TlpSetAll.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpSetAll.ColumnCount = 1
        Me.TlpSetAll.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSetAll.Controls.Add(Me.tlpParentDivorse, 0, 2)
        Me.TlpSetAll.Controls.Add(Me.tlpSecoundFamatherOrMother, 0, 5)
        Me.TlpSetAll.Controls.Add(Me.TlpParentsDivorse, 0, 1)
        Me.TlpSetAll.Controls.Add(Me.ChkSecoundMerried, 0, 0)
        Me.TlpSetAll.Controls.Add(Me.lblOneParent, 0, 4)
        Me.TlpSetAll.Controls.Add(Me.TlpGarosShow, 0, 3)
        Me.TlpSetAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSetAll.Location = New System.Drawing.Point(0, 0)
        Me.TlpSetAll.Name = "TlpSetAll"
        Me.TlpSetAll.RowCount = 6
        Me.TlpSetAll.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.99952!))
        Me.TlpSetAll.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.99942!))
        Me.TlpSetAll.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.99942!))
        Me.TlpSetAll.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.00262!))
        Me.TlpSetAll.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.99952!))
        Me.TlpSetAll.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.99949!))
        Me.TlpSetAll.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpSetAll.Size = New System.Drawing.Size(240, 176)
        Me.TlpSetAll.TabIndex = 11
        Me.TlpSetAll.Visible = False
        '
        'tlpParentDivorse
        '
        Me.tlpParentDivorse.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpParentDivorse.ColumnCount = 4
        Me.tlpParentDivorse.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpParentDivorse.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpParentDivorse.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpParentDivorse.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpParentDivorse.Controls.Add(Me.chkFather, 0, 0)
        Me.tlpParentDivorse.Controls.Add(Me.CmbGrosaFamilyShowOrder, 3, 0)
        Me.tlpParentDivorse.Controls.Add(Me.CmbGarosFamilyShowOrder, 1, 0)
        Me.tlpParentDivorse.Controls.Add(Me.chkMother, 2, 0)
        Me.tlpParentDivorse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpParentDivorse.Location = New System.Drawing.Point(4, 61)
        Me.tlpParentDivorse.Name = "tlpParentDivorse"
        Me.tlpParentDivorse.RowCount = 1
        Me.tlpParentDivorse.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpParentDivorse.Size = New System.Drawing.Size(232, 24)
        Me.tlpParentDivorse.TabIndex = 9
        '
        'chkFather
        '
        Me.chkFather.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkFather.Enabled = False
        Me.chkFather.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkFather.Location = New System.Drawing.Point(178, 4)
        Me.chkFather.Name = "chkFather"
        Me.chkFather.Size = New System.Drawing.Size(50, 16)
        Me.chkFather.TabIndex = 6
        Me.chkFather.Text = "לאב"
        Me.chkFather.UseVisualStyleBackColor = True
        '
        'CmbGrosaFamilyShowOrder
        '
        Me.CmbGrosaFamilyShowOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbGrosaFamilyShowOrder.Enabled = False
        Me.CmbGrosaFamilyShowOrder.FormattingEnabled = True
        Me.CmbGrosaFamilyShowOrder.Location = New System.Drawing.Point(4, 4)
        Me.CmbGrosaFamilyShowOrder.Name = "CmbGrosaFamilyShowOrder"
        Me.CmbGrosaFamilyShowOrder.Size = New System.Drawing.Size(53, 21)
        Me.CmbGrosaFamilyShowOrder.TabIndex = 2
        '
        'CmbGarosFamilyShowOrder
        '
        Me.CmbGarosFamilyShowOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbGarosFamilyShowOrder.Enabled = False
        Me.CmbGarosFamilyShowOrder.FormattingEnabled = True
        Me.CmbGarosFamilyShowOrder.Location = New System.Drawing.Point(121, 4)
        Me.CmbGarosFamilyShowOrder.Name = "CmbGarosFamilyShowOrder"
        Me.CmbGarosFamilyShowOrder.Size = New System.Drawing.Size(50, 21)
        Me.CmbGarosFamilyShowOrder.TabIndex = 1
        '
        'chkMother
        '
        Me.chkMother.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkMother.Enabled = False
        Me.chkMother.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkMother.Location = New System.Drawing.Point(64, 4)
        Me.chkMother.Name = "chkMother"
        Me.chkMother.Size = New System.Drawing.Size(50, 16)
        Me.chkMother.TabIndex = 7
        Me.chkMother.Text = "לאם"
        Me.chkMother.UseVisualStyleBackColor = True
        '
        'tlpSecoundFamatherOrMother
        '
        Me.tlpSecoundFamatherOrMother.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpSecoundFamatherOrMother.ColumnCount = 2
        Me.tlpSecoundFamatherOrMother.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSecoundFamatherOrMother.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSecoundFamatherOrMother.Controls.Add(Me.chkOneFather, 0, 0)
        Me.tlpSecoundFamatherOrMother.Controls.Add(Me.chkOneMother, 1, 0)
        Me.tlpSecoundFamatherOrMother.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpSecoundFamatherOrMother.Location = New System.Drawing.Point(4, 149)
        Me.tlpSecoundFamatherOrMother.Name = "tlpSecoundFamatherOrMother"
        Me.tlpSecoundFamatherOrMother.RowCount = 1
        Me.tlpSecoundFamatherOrMother.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSecoundFamatherOrMother.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tlpSecoundFamatherOrMother.Size = New System.Drawing.Size(232, 23)
        Me.tlpSecoundFamatherOrMother.TabIndex = 10
        '
        'chkOneFather
        '
        Me.chkOneFather.AutoSize = True
        Me.chkOneFather.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkOneFather.Location = New System.Drawing.Point(120, 4)
        Me.chkOneFather.Name = "chkOneFather"
        Me.chkOneFather.Size = New System.Drawing.Size(108, 15)
        Me.chkOneFather.TabIndex = 2
        Me.chkOneFather.Text = "לאב"
        Me.chkOneFather.UseVisualStyleBackColor = True
        '
        'chkOneMother
        '
        Me.chkOneMother.AutoSize = True
        Me.chkOneMother.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkOneMother.Location = New System.Drawing.Point(4, 4)
        Me.chkOneMother.Name = "chkOneMother"
        Me.chkOneMother.Size = New System.Drawing.Size(109, 15)
        Me.chkOneMother.TabIndex = 3
        Me.chkOneMother.Text = "לאם"
        Me.chkOneMother.UseVisualStyleBackColor = True
        '
        'TlpParentsDivorse
        '
        Me.TlpParentsDivorse.ColumnCount = 4
        Me.TlpParentsDivorse.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.0!))
        Me.TlpParentsDivorse.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.0!))
        Me.TlpParentsDivorse.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.0!))
        Me.TlpParentsDivorse.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.0!))
        Me.TlpParentsDivorse.Controls.Add(Me.txtDivorseDate, 3, 0)
        Me.TlpParentsDivorse.Controls.Add(Me.lblDivorceFromYearTxt, 2, 0)
        Me.TlpParentsDivorse.Controls.Add(Me.rbtDivorse, 0, 0)
        Me.TlpParentsDivorse.Controls.Add(Me.rbtWidow, 1, 0)
        Me.TlpParentsDivorse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpParentsDivorse.Location = New System.Drawing.Point(4, 30)
        Me.TlpParentsDivorse.Name = "TlpParentsDivorse"
        Me.TlpParentsDivorse.RowCount = 1
        Me.TlpParentsDivorse.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpParentsDivorse.Size = New System.Drawing.Size(232, 24)
        Me.TlpParentsDivorse.TabIndex = 13
        '
        'txtDivorseDate
        '
        Me.txtDivorseDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDivorseDate.Enabled = False
        Me.txtDivorseDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtDivorseDate.Location = New System.Drawing.Point(3, 3)
        Me.txtDivorseDate.Mask = "0000"
        Me.txtDivorseDate.Name = "txtDivorseDate"
        Me.txtDivorseDate.Size = New System.Drawing.Size(40, 23)
        Me.txtDivorseDate.TabIndex = 13
        Me.txtDivorseDate.ValidatingType = GetType(Date)
        '
        'lblDivorceFromYearTxt
        '
        Me.lblDivorceFromYearTxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDivorceFromYearTxt.Location = New System.Drawing.Point(49, 0)
        Me.lblDivorceFromYearTxt.Name = "lblDivorceFromYearTxt"
        Me.lblDivorceFromYearTxt.Size = New System.Drawing.Size(38, 24)
        Me.lblDivorceFromYearTxt.TabIndex = 14
        Me.lblDivorceFromYearTxt.Text = "שנה"
        Me.lblDivorceFromYearTxt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbtDivorse
        '
        Me.rbtDivorse.AutoSize = True
        Me.rbtDivorse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbtDivorse.Enabled = False
        Me.rbtDivorse.Location = New System.Drawing.Point(164, 3)
        Me.rbtDivorse.Name = "rbtDivorse"
        Me.rbtDivorse.Size = New System.Drawing.Size(65, 18)
        Me.rbtDivorse.TabIndex = 15
        Me.rbtDivorse.Text = "גרושים"
        Me.rbtDivorse.UseVisualStyleBackColor = True
        '
        'rbtWidow
        '
        Me.rbtWidow.AutoSize = True
        Me.rbtWidow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbtWidow.Enabled = False
        Me.rbtWidow.Location = New System.Drawing.Point(93, 3)
        Me.rbtWidow.Name = "rbtWidow"
        Me.rbtWidow.Size = New System.Drawing.Size(65, 18)
        Me.rbtWidow.TabIndex = 16
        Me.rbtWidow.Text = "אלמן/ה"
        Me.rbtWidow.UseVisualStyleBackColor = True
        '
        'ChkSecoundMerried
        '
        Me.ChkSecoundMerried.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.ChkSecoundMerried.AutoSize = True
        Me.ChkSecoundMerried.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkSecoundMerried.Location = New System.Drawing.Point(64, 4)
        Me.ChkSecoundMerried.Name = "ChkSecoundMerried"
        Me.ChkSecoundMerried.Size = New System.Drawing.Size(112, 19)
        Me.ChkSecoundMerried.TabIndex = 14
        Me.ChkSecoundMerried.Text = "נישואים שניים"
        Me.ChkSecoundMerried.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkSecoundMerried.UseVisualStyleBackColor = True
        '
        'lblOneParent
        '
        Me.lblOneParent.AutoSize = True
        Me.lblOneParent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOneParent.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblOneParent.Location = New System.Drawing.Point(4, 120)
        Me.lblOneParent.Name = "lblOneParent"
        Me.lblOneParent.Size = New System.Drawing.Size(232, 25)
        Me.lblOneParent.TabIndex = 15
        Me.lblOneParent.Text = "משפחה חד-הורית"
        Me.lblOneParent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpGarosShow
        '
        Me.TlpGarosShow.ColumnCount = 2
        Me.TlpGarosShow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpGarosShow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpGarosShow.Controls.Add(Me.ChkShowGarosChilds, 0, 0)
        Me.TlpGarosShow.Controls.Add(Me.ChkShowGrosaChilds, 1, 0)
        Me.TlpGarosShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpGarosShow.Location = New System.Drawing.Point(4, 92)
        Me.TlpGarosShow.Name = "TlpGarosShow"
        Me.TlpGarosShow.RowCount = 1
        Me.TlpGarosShow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpGarosShow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TlpGarosShow.Size = New System.Drawing.Size(232, 24)
        Me.TlpGarosShow.TabIndex = 17
        '
        'ChkShowGarosChilds
        '
        Me.ChkShowGarosChilds.AutoSize = True
        Me.ChkShowGarosChilds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkShowGarosChilds.Enabled = False
        Me.ChkShowGarosChilds.Location = New System.Drawing.Point(119, 3)
        Me.ChkShowGarosChilds.Name = "ChkShowGarosChilds"
        Me.ChkShowGarosChilds.Size = New System.Drawing.Size(110, 18)
        Me.ChkShowGarosChilds.TabIndex = 18
        Me.ChkShowGarosChilds.Text = "הצג ילדי גרוש"
        Me.ChkShowGarosChilds.UseVisualStyleBackColor = True
        '
        'ChkShowGrosaChilds
        '
        Me.ChkShowGrosaChilds.AutoSize = True
        Me.ChkShowGrosaChilds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkShowGrosaChilds.Enabled = False
        Me.ChkShowGrosaChilds.Location = New System.Drawing.Point(3, 3)
        Me.ChkShowGrosaChilds.Name = "ChkShowGrosaChilds"
        Me.ChkShowGrosaChilds.Size = New System.Drawing.Size(110, 18)
        Me.ChkShowGrosaChilds.TabIndex = 17
        Me.ChkShowGrosaChilds.Text = "הצג ילדי גרושה"
        Me.ChkShowGrosaChilds.UseVisualStyleBackColor = True
        '
        'TlpChildNum
        '
        Me.TlpChildNum.ColumnCount = 1
        Me.TlpChildNum.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpChildNum.Controls.Add(Me.ListBox1, 0, 1)
        Me.TlpChildNum.Controls.Add(Me.lblChildNum, 0, 0)
        Me.TlpChildNum.Location = New System.Drawing.Point(80, 3)
        Me.TlpChildNum.Name = "TlpChildNum"
        Me.TlpChildNum.RowCount = 2
        Me.TlpChildNum.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpChildNum.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpChildNum.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpChildNum.Size = New System.Drawing.Size(69, 95)
        Me.TlpChildNum.TabIndex = 4
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.Enabled = False
        Me.ListBox1.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.ListBox1.Location = New System.Drawing.Point(3, 50)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(63, 43)
        Me.ListBox1.TabIndex = 10
        Me.ListBox1.Text = "0"
        '
        'lblChildNum
        '
        Me.lblChildNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblChildNum.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblChildNum.Location = New System.Drawing.Point(3, 0)
        Me.lblChildNum.Name = "lblChildNum"
        Me.lblChildNum.Size = New System.Drawing.Size(63, 47)
        Me.lblChildNum.TabIndex = 9
        Me.lblChildNum.Text = "מספר הילדים"
        Me.lblChildNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblParentsTitle
        '
        Me.lblParentsTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblParentsTitle.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblParentsTitle.Location = New System.Drawing.Point(-1, 12)
        Me.lblParentsTitle.Name = "lblParentsTitle"
        Me.lblParentsTitle.Size = New System.Drawing.Size(398, 39)
        Me.lblParentsTitle.TabIndex = 2
        Me.lblParentsTitle.Text = "ציין כאן את פרטי ההורים"
        Me.lblParentsTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlNewOrExistFamily
        '
        Me.PnlNewOrExistFamily.Controls.Add(Me.lblNewOrExistFamilyTop)
        Me.PnlNewOrExistFamily.Controls.Add(Me.lblNewOrExistFamilyUnder)
        Me.PnlNewOrExistFamily.Controls.Add(Me.BtnExistFam)
        Me.PnlNewOrExistFamily.Controls.Add(Me.BtnNewFam)
        Me.PnlNewOrExistFamily.Location = New System.Drawing.Point(0, 500)
        Me.PnlNewOrExistFamily.Name = "PnlNewOrExistFamily"
        Me.PnlNewOrExistFamily.Size = New System.Drawing.Size(410, 247)
        Me.PnlNewOrExistFamily.TabIndex = 3
        Me.PnlNewOrExistFamily.Visible = False
        '
        'lblNewOrExistFamilyTop
        '
        Me.lblNewOrExistFamilyTop.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblNewOrExistFamilyTop.Location = New System.Drawing.Point(39, 36)
        Me.lblNewOrExistFamilyTop.Name = "lblNewOrExistFamilyTop"
        Me.lblNewOrExistFamilyTop.Size = New System.Drawing.Size(334, 30)
        Me.lblNewOrExistFamilyTop.TabIndex = 3
        Me.lblNewOrExistFamilyTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNewOrExistFamilyUnder
        '
        Me.lblNewOrExistFamilyUnder.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblNewOrExistFamilyUnder.Location = New System.Drawing.Point(41, 78)
        Me.lblNewOrExistFamilyUnder.Name = "lblNewOrExistFamilyUnder"
        Me.lblNewOrExistFamilyUnder.Size = New System.Drawing.Size(334, 30)
        Me.lblNewOrExistFamilyUnder.TabIndex = 2
        Me.lblNewOrExistFamilyUnder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnExistFam
        '
        Me.BtnExistFam.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnExistFam.BackgroundImage = CType(resources.GetObject("BtnExistFam.BackgroundImage"), System.Drawing.Image)
        Me.BtnExistFam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnExistFam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExistFam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnExistFam.Location = New System.Drawing.Point(39, 123)
        Me.BtnExistFam.Name = "BtnExistFam"
        Me.BtnExistFam.Size = New System.Drawing.Size(155, 95)
        Me.BtnExistFam.TabIndex = 1
        Me.BtnExistFam.Text = "בחר ממשפחה קיימת"
        Me.BtnExistFam.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExistFam.UseVisualStyleBackColor = False
        '
        'BtnNewFam
        '
        Me.BtnNewFam.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnNewFam.BackgroundImage = CType(resources.GetObject("BtnNewFam.BackgroundImage"), System.Drawing.Image)
        Me.BtnNewFam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnNewFam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNewFam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnNewFam.Location = New System.Drawing.Point(223, 122)
        Me.BtnNewFam.Name = "BtnNewFam"
        Me.BtnNewFam.Size = New System.Drawing.Size(155, 95)
        Me.BtnNewFam.TabIndex = 0
        Me.BtnNewFam.Text = "צור משפחה חדשה"
        Me.BtnNewFam.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnNewFam.UseVisualStyleBackColor = False
        '
        'PnlDown
        '
        Me.PnlDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlDown.Controls.Add(Me.PicAstrixEng)
        Me.PnlDown.Controls.Add(Me.LblDown)
        Me.PnlDown.Controls.Add(Me.PicAstrixHeb)
        Me.PnlDown.Location = New System.Drawing.Point(5, 520)
        Me.PnlDown.Name = "PnlDown"
        Me.PnlDown.Size = New System.Drawing.Size(401, 19)
        Me.PnlDown.TabIndex = 1
        '
        'PicAstrixEng
        '
        Me.PicAstrixEng.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicAstrixEng.BackgroundImage = CType(resources.GetObject("PicAstrixEng.BackgroundImage"), System.Drawing.Image)
        Me.PicAstrixEng.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicAstrixEng.Location = New System.Drawing.Point(0, -2)
        Me.PicAstrixEng.Name = "PicAstrixEng"
        Me.PicAstrixEng.Size = New System.Drawing.Size(14, 20)
        Me.PicAstrixEng.TabIndex = 37
        Me.PicAstrixEng.TabStop = False
        Me.PicAstrixEng.Visible = False
        '
        'LblDown
        '
        Me.LblDown.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDown.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblDown.Location = New System.Drawing.Point(14, 0)
        Me.LblDown.Name = "LblDown"
        Me.LblDown.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblDown.Size = New System.Drawing.Size(372, 17)
        Me.LblDown.TabIndex = 36
        Me.LblDown.Text = "להקמת משפחה חדשה חובה לציין לפחות את השדות עם הכוכביות"
        '
        'PicAstrixHeb
        '
        Me.PicAstrixHeb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicAstrixHeb.BackgroundImage = CType(resources.GetObject("PicAstrixHeb.BackgroundImage"), System.Drawing.Image)
        Me.PicAstrixHeb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicAstrixHeb.Location = New System.Drawing.Point(387, -2)
        Me.PicAstrixHeb.Name = "PicAstrixHeb"
        Me.PicAstrixHeb.Size = New System.Drawing.Size(14, 20)
        Me.PicAstrixHeb.TabIndex = 35
        Me.PicAstrixHeb.TabStop = False
        Me.PicAstrixHeb.Visible = False
        '
        'TmrMessage
        '
        Me.TmrMessage.Interval = 1000
        '
        'PnlEditOptions
        '
        Me.PnlEditOptions.BackColor = System.Drawing.Color.LightSkyBlue
        Me.PnlEditOptions.Controls.Add(Me.tlpOptionsEdit)
        Me.PnlEditOptions.Controls.Add(Me.PnlMin)
        Me.PnlEditOptions.Location = New System.Drawing.Point(339, 124)
        Me.PnlEditOptions.Name = "PnlEditOptions"
        Me.PnlEditOptions.Size = New System.Drawing.Size(416, 540)
        Me.PnlEditOptions.TabIndex = 1
        Me.PnlEditOptions.Visible = False
        '
        'tlpOptionsEdit
        '
        Me.tlpOptionsEdit.ColumnCount = 3
        Me.tlpOptionsEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpOptionsEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.tlpOptionsEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpOptionsEdit.Controls.Add(Me.BtnEditChildInf, 1, 6)
        Me.tlpOptionsEdit.Controls.Add(Me.BtnSpecialOptions, 1, 10)
        Me.tlpOptionsEdit.Controls.Add(Me.lblChooseEditOption, 1, 0)
        Me.tlpOptionsEdit.Controls.Add(Me.BtnChangeChildOrder, 1, 8)
        Me.tlpOptionsEdit.Controls.Add(Me.BtnChangeChildNum, 1, 4)
        Me.tlpOptionsEdit.Controls.Add(Me.BtnEditFam, 1, 2)
        Me.tlpOptionsEdit.Location = New System.Drawing.Point(39, 41)
        Me.tlpOptionsEdit.Name = "tlpOptionsEdit"
        Me.tlpOptionsEdit.RowCount = 12
        Me.tlpOptionsEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.3088!))
        Me.tlpOptionsEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.06176!))
        Me.tlpOptionsEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.4632!))
        Me.tlpOptionsEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.06176!))
        Me.tlpOptionsEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.4632!))
        Me.tlpOptionsEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.06176!))
        Me.tlpOptionsEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.4632!))
        Me.tlpOptionsEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.06176!))
        Me.tlpOptionsEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.4632!))
        Me.tlpOptionsEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.06176!))
        Me.tlpOptionsEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.4632!))
        Me.tlpOptionsEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.066399!))
        Me.tlpOptionsEdit.Size = New System.Drawing.Size(362, 481)
        Me.tlpOptionsEdit.TabIndex = 7
        '
        'BtnEditChildInf
        '
        Me.BtnEditChildInf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.BtnEditChildInf.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnEditChildInf.BackgroundImage = CType(resources.GetObject("BtnEditChildInf.BackgroundImage"), System.Drawing.Image)
        Me.BtnEditChildInf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnEditChildInf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEditChildInf.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnEditChildInf.Location = New System.Drawing.Point(80, 227)
        Me.BtnEditChildInf.Name = "BtnEditChildInf"
        Me.BtnEditChildInf.Size = New System.Drawing.Size(203, 68)
        Me.BtnEditChildInf.TabIndex = 2
        Me.BtnEditChildInf.Text = "שינוי פרטי הילדים"
        Me.BtnEditChildInf.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnEditChildInf.UseVisualStyleBackColor = False
        '
        'BtnSpecialOptions
        '
        Me.BtnSpecialOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.BtnSpecialOptions.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnSpecialOptions.BackgroundImage = CType(resources.GetObject("BtnSpecialOptions.BackgroundImage"), System.Drawing.Image)
        Me.BtnSpecialOptions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnSpecialOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSpecialOptions.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSpecialOptions.Location = New System.Drawing.Point(80, 393)
        Me.BtnSpecialOptions.Name = "BtnSpecialOptions"
        Me.BtnSpecialOptions.Size = New System.Drawing.Size(203, 68)
        Me.BtnSpecialOptions.TabIndex = 4
        Me.BtnSpecialOptions.Text = "הגדרות מיוחדות"
        Me.BtnSpecialOptions.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSpecialOptions.UseVisualStyleBackColor = False
        '
        'lblChooseEditOption
        '
        Me.lblChooseEditOption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblChooseEditOption.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblChooseEditOption.Location = New System.Drawing.Point(40, 0)
        Me.lblChooseEditOption.Name = "lblChooseEditOption"
        Me.lblChooseEditOption.Size = New System.Drawing.Size(283, 49)
        Me.lblChooseEditOption.TabIndex = 5
        Me.lblChooseEditOption.Text = "בחר באחת מהאפשרויות לעריכה"
        Me.lblChooseEditOption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnChangeChildOrder
        '
        Me.BtnChangeChildOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.BtnChangeChildOrder.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnChangeChildOrder.BackgroundImage = CType(resources.GetObject("BtnChangeChildOrder.BackgroundImage"), System.Drawing.Image)
        Me.BtnChangeChildOrder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnChangeChildOrder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnChangeChildOrder.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnChangeChildOrder.Location = New System.Drawing.Point(80, 310)
        Me.BtnChangeChildOrder.Name = "BtnChangeChildOrder"
        Me.BtnChangeChildOrder.Size = New System.Drawing.Size(203, 68)
        Me.BtnChangeChildOrder.TabIndex = 3
        Me.BtnChangeChildOrder.Text = "שינוי סדר הילדים"
        Me.BtnChangeChildOrder.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnChangeChildOrder.UseVisualStyleBackColor = False
        '
        'BtnChangeChildNum
        '
        Me.BtnChangeChildNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.BtnChangeChildNum.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnChangeChildNum.BackgroundImage = CType(resources.GetObject("BtnChangeChildNum.BackgroundImage"), System.Drawing.Image)
        Me.BtnChangeChildNum.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnChangeChildNum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnChangeChildNum.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnChangeChildNum.Location = New System.Drawing.Point(80, 144)
        Me.BtnChangeChildNum.Name = "BtnChangeChildNum"
        Me.BtnChangeChildNum.Size = New System.Drawing.Size(203, 68)
        Me.BtnChangeChildNum.TabIndex = 1
        Me.BtnChangeChildNum.Text = "שינוי מספר הילדים"
        Me.BtnChangeChildNum.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnChangeChildNum.UseVisualStyleBackColor = False
        '
        'BtnEditFam
        '
        Me.BtnEditFam.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.BtnEditFam.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnEditFam.BackgroundImage = CType(resources.GetObject("BtnEditFam.BackgroundImage"), System.Drawing.Image)
        Me.BtnEditFam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnEditFam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEditFam.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnEditFam.Location = New System.Drawing.Point(80, 61)
        Me.BtnEditFam.Name = "BtnEditFam"
        Me.BtnEditFam.Size = New System.Drawing.Size(203, 68)
        Me.BtnEditFam.TabIndex = 0
        Me.BtnEditFam.Text = "עדכון פרטי משפחה"
        Me.BtnEditFam.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnEditFam.UseVisualStyleBackColor = False
        '
        'PnlMin
        '
        Me.PnlMin.Controls.Add(Me.TlpMin)
        Me.PnlMin.Location = New System.Drawing.Point(-2, 175)
        Me.PnlMin.Name = "PnlMin"
        Me.PnlMin.Size = New System.Drawing.Size(413, 342)
        Me.PnlMin.TabIndex = 2
        Me.PnlMin.Visible = False
        '
        'TlpMin
        '
        Me.TlpMin.ColumnCount = 1
        Me.TlpMin.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpMin.Controls.Add(Me.TlpMinSet, 0, 1)
        Me.TlpMin.Controls.Add(Me.lblSetMIn, 0, 0)
        Me.TlpMin.Controls.Add(Me.BtnContinu, 0, 2)
        Me.TlpMin.Location = New System.Drawing.Point(-134, -75)
        Me.TlpMin.Name = "TlpMin"
        Me.TlpMin.RowCount = 3
        Me.TlpMin.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpMin.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpMin.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpMin.Size = New System.Drawing.Size(303, 305)
        Me.TlpMin.TabIndex = 0
        '
        'TlpMinSet
        '
        Me.TlpMinSet.ColumnCount = 5
        Me.TlpMinSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpMinSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TlpMinSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpMinSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TlpMinSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpMinSet.Controls.Add(Me.RBtnMale, 1, 0)
        Me.TlpMinSet.Controls.Add(Me.RBtnFeMale, 3, 0)
        Me.TlpMinSet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpMinSet.Location = New System.Drawing.Point(3, 94)
        Me.TlpMinSet.Name = "TlpMinSet"
        Me.TlpMinSet.RowCount = 1
        Me.TlpMinSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpMinSet.Size = New System.Drawing.Size(297, 85)
        Me.TlpMinSet.TabIndex = 2
        '
        'RBtnMale
        '
        Me.RBtnMale.AutoSize = True
        Me.RBtnMale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RBtnMale.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RBtnMale.Location = New System.Drawing.Point(164, 3)
        Me.RBtnMale.Name = "RBtnMale"
        Me.RBtnMale.Size = New System.Drawing.Size(84, 79)
        Me.RBtnMale.TabIndex = 1
        Me.RBtnMale.TabStop = True
        Me.RBtnMale.Text = "זכר"
        Me.RBtnMale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RBtnMale.UseVisualStyleBackColor = True
        '
        'RBtnFeMale
        '
        Me.RBtnFeMale.AutoSize = True
        Me.RBtnFeMale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RBtnFeMale.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RBtnFeMale.Location = New System.Drawing.Point(51, 3)
        Me.RBtnFeMale.Name = "RBtnFeMale"
        Me.RBtnFeMale.Size = New System.Drawing.Size(84, 79)
        Me.RBtnFeMale.TabIndex = 2
        Me.RBtnFeMale.TabStop = True
        Me.RBtnFeMale.Text = "נקבה"
        Me.RBtnFeMale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RBtnFeMale.UseVisualStyleBackColor = True
        '
        'lblSetMIn
        '
        Me.lblSetMIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSetMIn.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSetMIn.Location = New System.Drawing.Point(3, 0)
        Me.lblSetMIn.Name = "lblSetMIn"
        Me.lblSetMIn.Size = New System.Drawing.Size(297, 91)
        Me.lblSetMIn.TabIndex = 1
        Me.lblSetMIn.Text = "ציין תחילה את מין ההורה"
        Me.lblSetMIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnContinu
        '
        Me.BtnContinu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnContinu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnContinu.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnContinu.Location = New System.Drawing.Point(58, 205)
        Me.BtnContinu.Name = "BtnContinu"
        Me.BtnContinu.Size = New System.Drawing.Size(187, 77)
        Me.BtnContinu.TabIndex = 2
        Me.BtnContinu.Text = "שמור קישור"
        Me.BtnContinu.UseVisualStyleBackColor = True
        Me.BtnContinu.Visible = False
        '
        'frmFamily
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(416, 627)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlEditOptions)
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFamily"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "משפחה"
        Me.TlpTop.ResumeLayout(False)
        Me.TlpTopUp.ResumeLayout(False)
        CType(Me.PicBiger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTop.ResumeLayout(False)
        Me.PnlRemoveLink.ResumeLayout(False)
        Me.tlpAddOrRemoveLinkSolveConflictTop.ResumeLayout(False)
        Me.tlpAddOrRemoveLinkSolveConflict.ResumeLayout(False)
        Me.tlpAddOrRemoveLinkSolveConflict.PerformLayout()
        Me.tlpAddOrRemoveLink.ResumeLayout(False)
        Me.tlpAddOrRemoveLink.PerformLayout()
        Me.tlpAddOrRemoveLinkCmd.ResumeLayout(False)
        Me.TlPnlParents.ResumeLayout(False)
        Me.TlpParentsInfo.ResumeLayout(False)
        Me.TlpParentsInfo.PerformLayout()
        Me.PnlError.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicAba, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TlpFamilyName.ResumeLayout(False)
        Me.TlpFamilyName.PerformLayout()
        Me.PnlFatherDate.ResumeLayout(False)
        Me.PnlFatherDate.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlMotherDate.ResumeLayout(False)
        Me.PnlMotherDate.PerformLayout()
        Me.PnlMotherPlus.ResumeLayout(False)
        Me.PnlMotherPlus.PerformLayout()
        Me.PnlHebEng.ResumeLayout(False)
        Me.PnlHebEng.PerformLayout()
        CType(Me.PicIma, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlOnParents.ResumeLayout(False)
        Me.TlpDownSettings.ResumeLayout(False)
        Me.PnlMoreSettings.ResumeLayout(False)
        Me.PnlMoreSettingShow.ResumeLayout(False)
        Me.PnlSetAll.ResumeLayout(False)
        Me.TlpSetAll.ResumeLayout(False)
        Me.TlpSetAll.PerformLayout()
        Me.tlpParentDivorse.ResumeLayout(False)
        Me.tlpSecoundFamatherOrMother.ResumeLayout(False)
        Me.tlpSecoundFamatherOrMother.PerformLayout()
        Me.TlpParentsDivorse.ResumeLayout(False)
        Me.TlpParentsDivorse.PerformLayout()
        Me.TlpGarosShow.ResumeLayout(False)
        Me.TlpGarosShow.PerformLayout()
        Me.TlpChildNum.ResumeLayout(False)
        Me.PnlNewOrExistFamily.ResumeLayout(False)
        Me.PnlDown.ResumeLayout(False)
        CType(Me.PicAstrixEng, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicAstrixHeb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlEditOptions.ResumeLayout(False)
        Me.tlpOptionsEdit.ResumeLayout(False)
        Me.PnlMin.ResumeLayout(False)
        Me.TlpMin.ResumeLayout(False)
        Me.TlpMinSet.ResumeLayout(False)
        Me.TlpMinSet.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
