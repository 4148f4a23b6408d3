Partial Class frm20Pics
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm20Pics))
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel()
        Me.Tbl20 = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpLeft = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TlpPicInfo = New System.Windows.Forms.TableLayoutPanel()
        Me.LblPicNameText = New System.Windows.Forms.Label()
        Me.TlpPicInfoIn = New System.Windows.Forms.TableLayoutPanel()
        Me.TxtPicDate = New System.Windows.Forms.MaskedTextBox()
        Me.LblPicTitle = New System.Windows.Forms.Label()
        Me.LblPicDescribe = New System.Windows.Forms.Label()
        Me.LblPicDate = New System.Windows.Forms.Label()
        Me.LblPicPeriod = New System.Windows.Forms.Label()
        Me.LblPicAge = New System.Windows.Forms.Label()
        Me.TxtPicTitle = New System.Windows.Forms.TextBox()
        Me.TxtPicDescribe = New System.Windows.Forms.TextBox()
        Me.TxtPicPeriod = New System.Windows.Forms.TextBox()
        Me.TxtPicAge = New System.Windows.Forms.TextBox()
        Me.CmbCategory1 = New System.Windows.Forms.ComboBox()
        Me.CmbCategory2 = New System.Windows.Forms.ComboBox()
        Me.CmbCategory3 = New System.Windows.Forms.ComboBox()
        Me.lblSubject1 = New System.Windows.Forms.Label()
        Me.lblSubject2 = New System.Windows.Forms.Label()
        Me.lblSubject3 = New System.Windows.Forms.Label()
        Me.ChkPicDef = New System.Windows.Forms.CheckBox()
        Me.LblUserFullName = New System.Windows.Forms.Label()
        Me.TlpCommands = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnCopyPic = New System.Windows.Forms.Button()
        Me.BtnExportPP = New System.Windows.Forms.Button()
        Me.GetScreenshot = New System.Windows.Forms.Button()
        Me.tlpControl = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnHome = New System.Windows.Forms.Button()
        Me.TlpControlsAdd = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnRun = New System.Windows.Forms.Button()
        Me.BtnBack = New System.Windows.Forms.Button()
        Me.BtnForward = New System.Windows.Forms.Button()
        Me.BtnBigger = New System.Windows.Forms.Button()
        Me.BtnSmaller = New System.Windows.Forms.Button()
        Me.LblCount = New System.Windows.Forms.Label()
        Me.TlpSkeep20 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb20 = New System.Windows.Forms.ComboBox()
        Me.LblSkeep20 = New System.Windows.Forms.Label()
        Me.TlpSetTime = New System.Windows.Forms.TableLayoutPanel()
        Me.CmbTime = New System.Windows.Forms.ComboBox()
        Me.lblTimeSet = New System.Windows.Forms.Label()
        Me.BtnRelease = New System.Windows.Forms.Button()
        Me.TlpPicEdit = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnPicUpdate = New System.Windows.Forms.Button()
        Me.lblPicId = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.PnlBigPic = New System.Windows.Forms.Panel()
        Me.TlpWait = New System.Windows.Forms.TableLayoutPanel()
        Me.LblWait = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.PicBig = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrMessage = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCmbChange = New System.Windows.Forms.Timer(Me.components)
        Me.TlpPp = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPPsAllPics = New System.Windows.Forms.Label()
        Me.BtnExport1PP = New System.Windows.Forms.Button()
        Me.lblChoosePpOption = New System.Windows.Forms.Label()
        Me.BtnExportAllPP20 = New System.Windows.Forms.Button()
        Me.BtnExportAllPP = New System.Windows.Forms.Button()
        Me.TlpCopyPic = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnCopyAllPicsShrink = New System.Windows.Forms.Button()
        Me.lblChooseCopyPicOption = New System.Windows.Forms.Label()
        Me.BtnCopyAllPicsOriginal = New System.Windows.Forms.Button()
        Me.BtnCopy1PicOriginal = New System.Windows.Forms.Button()
        Me.BtnCopy1PicsShrink = New System.Windows.Forms.Button()
        Me.lblCopyPicShrink = New System.Windows.Forms.Label()
        Me.lblCopyPicOriginal = New System.Windows.Forms.Label()
        Me.tmrAfter20 = New System.Windows.Forms.Timer(Me.components)
        Me.TlpTop.SuspendLayout()
        Me.TlpLeft.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpPicInfo.SuspendLayout()
        Me.TlpPicInfoIn.SuspendLayout()
        Me.TlpCommands.SuspendLayout()
        Me.tlpControl.SuspendLayout()
        Me.TlpControlsAdd.SuspendLayout()
        Me.TlpSkeep20.SuspendLayout()
        Me.TlpSetTime.SuspendLayout()
        Me.TlpPicEdit.SuspendLayout()
        Me.PnlBigPic.SuspendLayout()
        Me.TlpWait.SuspendLayout()
        CType(Me.PicBig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpPp.SuspendLayout()
        Me.TlpCopyPic.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlpTop
        '
        Me.TlpTop.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TlpTop.ColumnCount = 2
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.TlpTop.Controls.Add(Me.Tbl20, 1, 0)
        Me.TlpTop.Controls.Add(Me.TlpLeft, 0, 0)
        Me.TlpTop.Controls.Add(Me.tlpControl, 1, 1)
        Me.TlpTop.Controls.Add(Me.TlpPicEdit, 0, 1)
        Me.TlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTop.Location = New System.Drawing.Point(0, 0)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 2
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TlpTop.Size = New System.Drawing.Size(859, 456)
        Me.TlpTop.TabIndex = 0
        '
        'Tbl20
        '
        Me.Tbl20.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Tbl20.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Inset]
        Me.Tbl20.ColumnCount = 5
        Me.Tbl20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tbl20.Location = New System.Drawing.Point(3, 3)
        Me.Tbl20.Name = "Tbl20"
        Me.Tbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tbl20.RowCount = 4
        Me.Tbl20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.Tbl20.Size = New System.Drawing.Size(639, 375)
        Me.Tbl20.TabIndex = 0
        '
        'TlpLeft
        '
        Me.TlpLeft.ColumnCount = 1
        Me.TlpLeft.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpLeft.Controls.Add(Me.PictureBox1, 0, 3)
        Me.TlpLeft.Controls.Add(Me.TlpPicInfo, 0, 4)
        Me.TlpLeft.Controls.Add(Me.LblUserFullName, 0, 1)
        Me.TlpLeft.Controls.Add(Me.TlpCommands, 0, 0)
        Me.TlpLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpLeft.Location = New System.Drawing.Point(648, 3)
        Me.TlpLeft.Name = "TlpLeft"
        Me.TlpLeft.RowCount = 5
        Me.TlpLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.026508!))
        Me.TlpLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 3.516309!))
        Me.TlpLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.200932!))
        Me.TlpLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 42.12371!))
        Me.TlpLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.13254!))
        Me.TlpLeft.Size = New System.Drawing.Size(208, 375)
        Me.TlpLeft.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(3, 49)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(202, 151)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'TlpPicInfo
        '
        Me.TlpPicInfo.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpPicInfo.ColumnCount = 3
        Me.TlpPicInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TlpPicInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpPicInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TlpPicInfo.Controls.Add(Me.LblPicNameText, 1, 0)
        Me.TlpPicInfo.Controls.Add(Me.TlpPicInfoIn, 1, 2)
        Me.TlpPicInfo.Controls.Add(Me.ChkPicDef, 1, 1)
        Me.TlpPicInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPicInfo.Location = New System.Drawing.Point(3, 206)
        Me.TlpPicInfo.Name = "TlpPicInfo"
        Me.TlpPicInfo.RowCount = 3
        Me.TlpPicInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.3!))
        Me.TlpPicInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.7!))
        Me.TlpPicInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 81.0!))
        Me.TlpPicInfo.Size = New System.Drawing.Size(202, 166)
        Me.TlpPicInfo.TabIndex = 9
        '
        'LblPicNameText
        '
        Me.LblPicNameText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPicNameText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPicNameText.Location = New System.Drawing.Point(5, 1)
        Me.LblPicNameText.Name = "LblPicNameText"
        Me.LblPicNameText.Size = New System.Drawing.Size(192, 15)
        Me.LblPicNameText.TabIndex = 1
        Me.LblPicNameText.Text = "שם התמונה"
        Me.LblPicNameText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpPicInfoIn
        '
        Me.TlpPicInfoIn.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpPicInfoIn.ColumnCount = 2
        Me.TlpPicInfoIn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TlpPicInfoIn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.TlpPicInfoIn.Controls.Add(Me.TxtPicDate, 1, 2)
        Me.TlpPicInfoIn.Controls.Add(Me.LblPicTitle, 0, 0)
        Me.TlpPicInfoIn.Controls.Add(Me.LblPicDescribe, 0, 1)
        Me.TlpPicInfoIn.Controls.Add(Me.LblPicDate, 0, 2)
        Me.TlpPicInfoIn.Controls.Add(Me.LblPicPeriod, 0, 3)
        Me.TlpPicInfoIn.Controls.Add(Me.LblPicAge, 0, 4)
        Me.TlpPicInfoIn.Controls.Add(Me.TxtPicTitle, 1, 0)
        Me.TlpPicInfoIn.Controls.Add(Me.TxtPicDescribe, 1, 1)
        Me.TlpPicInfoIn.Controls.Add(Me.TxtPicPeriod, 1, 3)
        Me.TlpPicInfoIn.Controls.Add(Me.TxtPicAge, 1, 4)
        Me.TlpPicInfoIn.Controls.Add(Me.CmbCategory1, 1, 5)
        Me.TlpPicInfoIn.Controls.Add(Me.CmbCategory2, 1, 6)
        Me.TlpPicInfoIn.Controls.Add(Me.CmbCategory3, 1, 7)
        Me.TlpPicInfoIn.Controls.Add(Me.lblSubject1, 0, 5)
        Me.TlpPicInfoIn.Controls.Add(Me.lblSubject2, 0, 6)
        Me.TlpPicInfoIn.Controls.Add(Me.lblSubject3, 0, 7)
        Me.TlpPicInfoIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPicInfoIn.Location = New System.Drawing.Point(5, 36)
        Me.TlpPicInfoIn.Name = "TlpPicInfoIn"
        Me.TlpPicInfoIn.RowCount = 8
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpPicInfoIn.Size = New System.Drawing.Size(192, 126)
        Me.TlpPicInfoIn.TabIndex = 0
        '
        'TxtPicDate
        '
        Me.TxtPicDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPicDate.Location = New System.Drawing.Point(4, 34)
        Me.TxtPicDate.Mask = "00/00/0000"
        Me.TxtPicDate.Name = "TxtPicDate"
        Me.TxtPicDate.Size = New System.Drawing.Size(117, 20)
        Me.TxtPicDate.TabIndex = 32
        Me.TxtPicDate.ValidatingType = GetType(Date)
        '
        'LblPicTitle
        '
        Me.LblPicTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPicTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPicTitle.Location = New System.Drawing.Point(128, 1)
        Me.LblPicTitle.Name = "LblPicTitle"
        Me.LblPicTitle.Size = New System.Drawing.Size(60, 14)
        Me.LblPicTitle.TabIndex = 16
        Me.LblPicTitle.Text = "כותרת"
        Me.LblPicTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPicDescribe
        '
        Me.LblPicDescribe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPicDescribe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPicDescribe.Location = New System.Drawing.Point(128, 16)
        Me.LblPicDescribe.Name = "LblPicDescribe"
        Me.LblPicDescribe.Size = New System.Drawing.Size(60, 14)
        Me.LblPicDescribe.TabIndex = 17
        Me.LblPicDescribe.Text = "תאור"
        Me.LblPicDescribe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPicDate
        '
        Me.LblPicDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPicDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPicDate.Location = New System.Drawing.Point(128, 31)
        Me.LblPicDate.Name = "LblPicDate"
        Me.LblPicDate.Size = New System.Drawing.Size(60, 14)
        Me.LblPicDate.TabIndex = 18
        Me.LblPicDate.Text = "תאריך"
        Me.LblPicDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPicPeriod
        '
        Me.LblPicPeriod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPicPeriod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPicPeriod.Location = New System.Drawing.Point(128, 46)
        Me.LblPicPeriod.Name = "LblPicPeriod"
        Me.LblPicPeriod.Size = New System.Drawing.Size(60, 14)
        Me.LblPicPeriod.TabIndex = 19
        Me.LblPicPeriod.Text = "תקופה"
        Me.LblPicPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPicAge
        '
        Me.LblPicAge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPicAge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPicAge.Location = New System.Drawing.Point(128, 61)
        Me.LblPicAge.Name = "LblPicAge"
        Me.LblPicAge.Size = New System.Drawing.Size(60, 14)
        Me.LblPicAge.TabIndex = 20
        Me.LblPicAge.Text = "גיל"
        Me.LblPicAge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPicTitle
        '
        Me.TxtPicTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtPicTitle.Location = New System.Drawing.Point(4, 4)
        Me.TxtPicTitle.Name = "TxtPicTitle"
        Me.TxtPicTitle.Size = New System.Drawing.Size(117, 20)
        Me.TxtPicTitle.TabIndex = 21
        '
        'TxtPicDescribe
        '
        Me.TxtPicDescribe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtPicDescribe.Location = New System.Drawing.Point(4, 19)
        Me.TxtPicDescribe.Name = "TxtPicDescribe"
        Me.TxtPicDescribe.Size = New System.Drawing.Size(117, 20)
        Me.TxtPicDescribe.TabIndex = 22
        '
        'TxtPicPeriod
        '
        Me.TxtPicPeriod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtPicPeriod.Location = New System.Drawing.Point(4, 49)
        Me.TxtPicPeriod.Name = "TxtPicPeriod"
        Me.TxtPicPeriod.Size = New System.Drawing.Size(117, 20)
        Me.TxtPicPeriod.TabIndex = 24
        '
        'TxtPicAge
        '
        Me.TxtPicAge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtPicAge.Location = New System.Drawing.Point(75, 64)
        Me.TxtPicAge.Name = "TxtPicAge"
        Me.TxtPicAge.Size = New System.Drawing.Size(46, 20)
        Me.TxtPicAge.TabIndex = 25
        '
        'CmbCategory1
        '
        Me.CmbCategory1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbCategory1.FormattingEnabled = True
        Me.CmbCategory1.Location = New System.Drawing.Point(4, 79)
        Me.CmbCategory1.Name = "CmbCategory1"
        Me.CmbCategory1.Size = New System.Drawing.Size(117, 21)
        Me.CmbCategory1.TabIndex = 26
        '
        'CmbCategory2
        '
        Me.CmbCategory2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbCategory2.FormattingEnabled = True
        Me.CmbCategory2.Location = New System.Drawing.Point(4, 94)
        Me.CmbCategory2.Name = "CmbCategory2"
        Me.CmbCategory2.Size = New System.Drawing.Size(117, 21)
        Me.CmbCategory2.TabIndex = 27
        '
        'CmbCategory3
        '
        Me.CmbCategory3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbCategory3.FormattingEnabled = True
        Me.CmbCategory3.Location = New System.Drawing.Point(4, 109)
        Me.CmbCategory3.Name = "CmbCategory3"
        Me.CmbCategory3.Size = New System.Drawing.Size(117, 21)
        Me.CmbCategory3.TabIndex = 28
        '
        'lblSubject1
        '
        Me.lblSubject1.AutoSize = True
        Me.lblSubject1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubject1.Location = New System.Drawing.Point(128, 76)
        Me.lblSubject1.Name = "lblSubject1"
        Me.lblSubject1.Size = New System.Drawing.Size(60, 14)
        Me.lblSubject1.TabIndex = 29
        Me.lblSubject1.Text = "נושא 1"
        Me.lblSubject1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubject2
        '
        Me.lblSubject2.AutoSize = True
        Me.lblSubject2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubject2.Location = New System.Drawing.Point(128, 91)
        Me.lblSubject2.Name = "lblSubject2"
        Me.lblSubject2.Size = New System.Drawing.Size(60, 14)
        Me.lblSubject2.TabIndex = 30
        Me.lblSubject2.Text = "נושא 2"
        Me.lblSubject2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubject3
        '
        Me.lblSubject3.AutoSize = True
        Me.lblSubject3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubject3.Location = New System.Drawing.Point(128, 106)
        Me.lblSubject3.Name = "lblSubject3"
        Me.lblSubject3.Size = New System.Drawing.Size(60, 19)
        Me.lblSubject3.TabIndex = 31
        Me.lblSubject3.Text = "נושא 3"
        Me.lblSubject3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkPicDef
        '
        Me.ChkPicDef.AutoSize = True
        Me.ChkPicDef.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkPicDef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkPicDef.Location = New System.Drawing.Point(5, 20)
        Me.ChkPicDef.Name = "ChkPicDef"
        Me.ChkPicDef.Size = New System.Drawing.Size(192, 9)
        Me.ChkPicDef.TabIndex = 2
        Me.ChkPicDef.Text = "ברירת מחדל"
        Me.ChkPicDef.UseVisualStyleBackColor = True
        '
        'LblUserFullName
        '
        Me.LblUserFullName.AutoSize = True
        Me.LblUserFullName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblUserFullName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblUserFullName.Location = New System.Drawing.Point(3, 33)
        Me.LblUserFullName.Name = "LblUserFullName"
        Me.LblUserFullName.Size = New System.Drawing.Size(202, 13)
        Me.LblUserFullName.TabIndex = 10
        Me.LblUserFullName.Text = "שם"
        Me.LblUserFullName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpCommands
        '
        Me.TlpCommands.ColumnCount = 3
        Me.TlpCommands.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.36364!))
        Me.TlpCommands.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.36364!))
        Me.TlpCommands.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.27273!))
        Me.TlpCommands.Controls.Add(Me.BtnCopyPic, 1, 0)
        Me.TlpCommands.Controls.Add(Me.BtnExportPP, 0, 0)
        Me.TlpCommands.Controls.Add(Me.GetScreenshot, 2, 0)
        Me.TlpCommands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpCommands.Location = New System.Drawing.Point(3, 3)
        Me.TlpCommands.Name = "TlpCommands"
        Me.TlpCommands.RowCount = 1
        Me.TlpCommands.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCommands.Size = New System.Drawing.Size(202, 27)
        Me.TlpCommands.TabIndex = 11
        '
        'BtnCopyPic
        '
        Me.BtnCopyPic.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnCopyPic.BackgroundImage = CType(resources.GetObject("BtnCopyPic.BackgroundImage"), System.Drawing.Image)
        Me.BtnCopyPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnCopyPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCopyPic.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnCopyPic.Location = New System.Drawing.Point(59, 3)
        Me.BtnCopyPic.Name = "BtnCopyPic"
        Me.BtnCopyPic.Size = New System.Drawing.Size(67, 21)
        Me.BtnCopyPic.TabIndex = 1
        Me.BtnCopyPic.Text = "תמונה"
        Me.BtnCopyPic.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCopyPic.UseVisualStyleBackColor = False
        '
        'BtnExportPP
        '
        Me.BtnExportPP.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnExportPP.BackgroundImage = CType(resources.GetObject("BtnExportPP.BackgroundImage"), System.Drawing.Image)
        Me.BtnExportPP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnExportPP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnExportPP.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnExportPP.Location = New System.Drawing.Point(132, 3)
        Me.BtnExportPP.Name = "BtnExportPP"
        Me.BtnExportPP.Size = New System.Drawing.Size(67, 21)
        Me.BtnExportPP.TabIndex = 2
        Me.BtnExportPP.Text = "PP"
        Me.BtnExportPP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExportPP.UseVisualStyleBackColor = False
        '
        'GetScreenshot
        '
        Me.GetScreenshot.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.GetScreenshot.BackgroundImage = CType(resources.GetObject("GetScreenshot.BackgroundImage"), System.Drawing.Image)
        Me.GetScreenshot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.GetScreenshot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GetScreenshot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GetScreenshot.Enabled = False
        Me.GetScreenshot.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.GetScreenshot.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.GetScreenshot.Location = New System.Drawing.Point(3, 3)
        Me.GetScreenshot.Name = "GetScreenshot"
        Me.GetScreenshot.Size = New System.Drawing.Size(50, 21)
        Me.GetScreenshot.TabIndex = 9
        Me.GetScreenshot.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.GetScreenshot.UseVisualStyleBackColor = False
        '
        'tlpControl
        '
        Me.tlpControl.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.tlpControl.ColumnCount = 3
        Me.tlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpControl.Controls.Add(Me.BtnHome, 2, 0)
        Me.tlpControl.Controls.Add(Me.TlpControlsAdd, 1, 0)
        Me.tlpControl.Controls.Add(Me.BtnRelease, 0, 0)
        Me.tlpControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpControl.Location = New System.Drawing.Point(3, 384)
        Me.tlpControl.Name = "tlpControl"
        Me.tlpControl.RowCount = 1
        Me.tlpControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpControl.Size = New System.Drawing.Size(639, 69)
        Me.tlpControl.TabIndex = 2
        '
        'BtnHome
        '
        Me.BtnHome.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnHome.BackgroundImage = CType(resources.GetObject("BtnHome.BackgroundImage"), System.Drawing.Image)
        Me.BtnHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnHome.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnHome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHome.Location = New System.Drawing.Point(3, 3)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Size = New System.Drawing.Size(64, 63)
        Me.BtnHome.TabIndex = 5
        Me.BtnHome.Text = "Home"
        Me.BtnHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHome.UseVisualStyleBackColor = False
        '
        'TlpControlsAdd
        '
        Me.TlpControlsAdd.ColumnCount = 8
        Me.TlpControlsAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TlpControlsAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TlpControlsAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TlpControlsAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TlpControlsAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpControlsAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TlpControlsAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TlpControlsAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TlpControlsAdd.Controls.Add(Me.BtnRun, 7, 0)
        Me.TlpControlsAdd.Controls.Add(Me.BtnBack, 5, 0)
        Me.TlpControlsAdd.Controls.Add(Me.BtnForward, 3, 0)
        Me.TlpControlsAdd.Controls.Add(Me.BtnBigger, 1, 0)
        Me.TlpControlsAdd.Controls.Add(Me.BtnSmaller, 0, 0)
        Me.TlpControlsAdd.Controls.Add(Me.LblCount, 4, 0)
        Me.TlpControlsAdd.Controls.Add(Me.TlpSkeep20, 2, 0)
        Me.TlpControlsAdd.Controls.Add(Me.TlpSetTime, 6, 0)
        Me.TlpControlsAdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpControlsAdd.Location = New System.Drawing.Point(73, 3)
        Me.TlpControlsAdd.Name = "TlpControlsAdd"
        Me.TlpControlsAdd.RowCount = 1
        Me.TlpControlsAdd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpControlsAdd.Size = New System.Drawing.Size(493, 63)
        Me.TlpControlsAdd.TabIndex = 0
        '
        'BtnRun
        '
        Me.BtnRun.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnRun.BackgroundImage = CType(resources.GetObject("BtnRun.BackgroundImage"), System.Drawing.Image)
        Me.BtnRun.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnRun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnRun.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnRun.Location = New System.Drawing.Point(3, 3)
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.Size = New System.Drawing.Size(44, 57)
        Me.BtnRun.TabIndex = 0
        Me.BtnRun.Text = "הרץ"
        Me.BtnRun.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnRun.UseVisualStyleBackColor = False
        Me.BtnRun.Visible = False
        '
        'BtnBack
        '
        Me.BtnBack.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnBack.BackgroundImage = CType(resources.GetObject("BtnBack.BackgroundImage"), System.Drawing.Image)
        Me.BtnBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnBack.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnBack.Location = New System.Drawing.Point(113, 3)
        Me.BtnBack.Name = "BtnBack"
        Me.BtnBack.Size = New System.Drawing.Size(54, 57)
        Me.BtnBack.TabIndex = 2
        Me.BtnBack.Text = "חזור"
        Me.BtnBack.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnBack.UseVisualStyleBackColor = False
        '
        'BtnForward
        '
        Me.BtnForward.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnForward.BackgroundImage = CType(resources.GetObject("BtnForward.BackgroundImage"), System.Drawing.Image)
        Me.BtnForward.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnForward.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnForward.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnForward.Location = New System.Drawing.Point(276, 3)
        Me.BtnForward.Name = "BtnForward"
        Me.BtnForward.Size = New System.Drawing.Size(54, 57)
        Me.BtnForward.TabIndex = 3
        Me.BtnForward.Text = "הבא"
        Me.BtnForward.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnForward.UseVisualStyleBackColor = False
        '
        'BtnBigger
        '
        Me.BtnBigger.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnBigger.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnBigger.BackgroundImage = CType(resources.GetObject("BtnBigger.BackgroundImage"), System.Drawing.Image)
        Me.BtnBigger.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnBigger.Location = New System.Drawing.Point(436, 14)
        Me.BtnBigger.Name = "BtnBigger"
        Me.BtnBigger.Size = New System.Drawing.Size(24, 35)
        Me.BtnBigger.TabIndex = 4
        Me.BtnBigger.UseVisualStyleBackColor = False
        Me.BtnBigger.Visible = False
        '
        'BtnSmaller
        '
        Me.BtnSmaller.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnSmaller.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnSmaller.BackgroundImage = CType(resources.GetObject("BtnSmaller.BackgroundImage"), System.Drawing.Image)
        Me.BtnSmaller.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnSmaller.Location = New System.Drawing.Point(466, 14)
        Me.BtnSmaller.Name = "BtnSmaller"
        Me.BtnSmaller.Size = New System.Drawing.Size(24, 35)
        Me.BtnSmaller.TabIndex = 5
        Me.BtnSmaller.UseVisualStyleBackColor = False
        Me.BtnSmaller.Visible = False
        '
        'LblCount
        '
        Me.LblCount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblCount.Location = New System.Drawing.Point(173, 0)
        Me.LblCount.Name = "LblCount"
        Me.LblCount.Size = New System.Drawing.Size(97, 63)
        Me.LblCount.TabIndex = 6
        Me.LblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpSkeep20
        '
        Me.TlpSkeep20.ColumnCount = 1
        Me.TlpSkeep20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSkeep20.Controls.Add(Me.Cmb20, 0, 1)
        Me.TlpSkeep20.Controls.Add(Me.LblSkeep20, 0, 0)
        Me.TlpSkeep20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSkeep20.Location = New System.Drawing.Point(336, 3)
        Me.TlpSkeep20.Name = "TlpSkeep20"
        Me.TlpSkeep20.RowCount = 2
        Me.TlpSkeep20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpSkeep20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpSkeep20.Size = New System.Drawing.Size(94, 57)
        Me.TlpSkeep20.TabIndex = 7
        '
        'Cmb20
        '
        Me.Cmb20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmb20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Cmb20.FormattingEnabled = True
        Me.Cmb20.Location = New System.Drawing.Point(3, 25)
        Me.Cmb20.Name = "Cmb20"
        Me.Cmb20.Size = New System.Drawing.Size(88, 22)
        Me.Cmb20.TabIndex = 2
        Me.Cmb20.Text = "1-20"
        '
        'LblSkeep20
        '
        Me.LblSkeep20.AutoSize = True
        Me.LblSkeep20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblSkeep20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblSkeep20.Location = New System.Drawing.Point(3, 0)
        Me.LblSkeep20.Name = "LblSkeep20"
        Me.LblSkeep20.Size = New System.Drawing.Size(88, 22)
        Me.LblSkeep20.TabIndex = 3
        Me.LblSkeep20.Text = "דלג"
        Me.LblSkeep20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpSetTime
        '
        Me.TlpSetTime.ColumnCount = 1
        Me.TlpSetTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSetTime.Controls.Add(Me.CmbTime, 0, 1)
        Me.TlpSetTime.Controls.Add(Me.lblTimeSet, 0, 0)
        Me.TlpSetTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSetTime.Location = New System.Drawing.Point(53, 3)
        Me.TlpSetTime.Name = "TlpSetTime"
        Me.TlpSetTime.RowCount = 2
        Me.TlpSetTime.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpSetTime.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpSetTime.Size = New System.Drawing.Size(54, 57)
        Me.TlpSetTime.TabIndex = 8
        '
        'CmbTime
        '
        Me.CmbTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbTime.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbTime.FormattingEnabled = True
        Me.CmbTime.Location = New System.Drawing.Point(3, 31)
        Me.CmbTime.Name = "CmbTime"
        Me.CmbTime.Size = New System.Drawing.Size(48, 26)
        Me.CmbTime.TabIndex = 3
        Me.CmbTime.Text = "0"
        Me.CmbTime.Visible = False
        '
        'lblTimeSet
        '
        Me.lblTimeSet.AutoSize = True
        Me.lblTimeSet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTimeSet.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTimeSet.Location = New System.Drawing.Point(3, 0)
        Me.lblTimeSet.Name = "lblTimeSet"
        Me.lblTimeSet.Size = New System.Drawing.Size(48, 28)
        Me.lblTimeSet.TabIndex = 4
        Me.lblTimeSet.Text = "תזמון"
        Me.lblTimeSet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTimeSet.Visible = False
        '
        'BtnRelease
        '
        Me.BtnRelease.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnRelease.BackgroundImage = CType(resources.GetObject("BtnRelease.BackgroundImage"), System.Drawing.Image)
        Me.BtnRelease.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnRelease.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnRelease.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnRelease.Location = New System.Drawing.Point(572, 3)
        Me.BtnRelease.Name = "BtnRelease"
        Me.BtnRelease.Size = New System.Drawing.Size(64, 63)
        Me.BtnRelease.TabIndex = 2
        Me.BtnRelease.Text = "משוחרר"
        Me.BtnRelease.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnRelease.UseVisualStyleBackColor = False
        '
        'TlpPicEdit
        '
        Me.TlpPicEdit.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TlpPicEdit.ColumnCount = 5
        Me.TlpPicEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.0!))
        Me.TlpPicEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpPicEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TlpPicEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpPicEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.0!))
        Me.TlpPicEdit.Controls.Add(Me.BtnPicUpdate, 1, 1)
        Me.TlpPicEdit.Controls.Add(Me.lblPicId, 2, 1)
        Me.TlpPicEdit.Controls.Add(Me.lblMessage, 3, 1)
        Me.TlpPicEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPicEdit.Location = New System.Drawing.Point(648, 384)
        Me.TlpPicEdit.Name = "TlpPicEdit"
        Me.TlpPicEdit.RowCount = 3
        Me.TlpPicEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TlpPicEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpPicEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TlpPicEdit.Size = New System.Drawing.Size(208, 69)
        Me.TlpPicEdit.TabIndex = 3
        '
        'BtnPicUpdate
        '
        Me.BtnPicUpdate.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnPicUpdate.BackgroundImage = CType(resources.GetObject("BtnPicUpdate.BackgroundImage"), System.Drawing.Image)
        Me.BtnPicUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnPicUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnPicUpdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnPicUpdate.Location = New System.Drawing.Point(126, 3)
        Me.BtnPicUpdate.Name = "BtnPicUpdate"
        Me.BtnPicUpdate.Size = New System.Drawing.Size(77, 63)
        Me.BtnPicUpdate.TabIndex = 0
        Me.BtnPicUpdate.Text = "עדכן"
        Me.BtnPicUpdate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPicUpdate.UseVisualStyleBackColor = False
        Me.BtnPicUpdate.Visible = False
        '
        'lblPicId
        '
        Me.lblPicId.AutoSize = True
        Me.lblPicId.Location = New System.Drawing.Point(110, 0)
        Me.lblPicId.Name = "lblPicId"
        Me.lblPicId.Size = New System.Drawing.Size(10, 13)
        Me.lblPicId.TabIndex = 1
        Me.lblPicId.Text = "0"
        Me.lblPicId.Visible = False
        '
        'lblMessage
        '
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(6, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(98, 69)
        Me.lblMessage.TabIndex = 2
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlBigPic
        '
        Me.PnlBigPic.BackColor = System.Drawing.Color.LightSkyBlue
        Me.PnlBigPic.Controls.Add(Me.TlpWait)
        Me.PnlBigPic.Controls.Add(Me.PicBig)
        Me.PnlBigPic.Location = New System.Drawing.Point(10, 52)
        Me.PnlBigPic.Name = "PnlBigPic"
        Me.PnlBigPic.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PnlBigPic.Size = New System.Drawing.Size(427, 204)
        Me.PnlBigPic.TabIndex = 1
        Me.PnlBigPic.Visible = False
        '
        'TlpWait
        '
        Me.TlpWait.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TlpWait.ColumnCount = 3
        Me.TlpWait.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpWait.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TlpWait.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpWait.Controls.Add(Me.LblWait, 1, 1)
        Me.TlpWait.Controls.Add(Me.ProgressBar1, 1, 2)
        Me.TlpWait.Location = New System.Drawing.Point(172, 20)
        Me.TlpWait.Name = "TlpWait"
        Me.TlpWait.RowCount = 4
        Me.TlpWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpWait.Size = New System.Drawing.Size(224, 166)
        Me.TlpWait.TabIndex = 3
        '
        'LblWait
        '
        Me.LblWait.AutoSize = True
        Me.LblWait.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblWait.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblWait.Location = New System.Drawing.Point(26, 41)
        Me.LblWait.Name = "LblWait"
        Me.LblWait.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblWait.Size = New System.Drawing.Size(173, 41)
        Me.LblWait.TabIndex = 1
        Me.LblWait.Text = "אנא המתן"
        Me.LblWait.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(26, 92)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(173, 28)
        Me.ProgressBar1.TabIndex = 2
        '
        'PicBig
        '
        Me.PicBig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBig.Location = New System.Drawing.Point(10, 13)
        Me.PicBig.Name = "PicBig"
        Me.PicBig.Size = New System.Drawing.Size(156, 160)
        Me.PicBig.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBig.TabIndex = 0
        Me.PicBig.TabStop = False
        '
        'tmrMessage
        '
        Me.tmrMessage.Interval = 1000
        '
        'TlpPp
        '
        Me.TlpPp.BackColor = System.Drawing.Color.LightBlue
        Me.TlpPp.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.OutsetDouble
        Me.TlpPp.ColumnCount = 1
        Me.TlpPp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpPp.Controls.Add(Me.lblPPsAllPics, 0, 2)
        Me.TlpPp.Controls.Add(Me.BtnExport1PP, 0, 1)
        Me.TlpPp.Controls.Add(Me.lblChoosePpOption, 0, 0)
        Me.TlpPp.Controls.Add(Me.BtnExportAllPP20, 0, 4)
        Me.TlpPp.Controls.Add(Me.BtnExportAllPP, 0, 3)
        Me.TlpPp.Location = New System.Drawing.Point(550, 50)
        Me.TlpPp.Name = "TlpPp"
        Me.TlpPp.RowCount = 5
        Me.TlpPp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpPp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 22.0!))
        Me.TlpPp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TlpPp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 22.0!))
        Me.TlpPp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 22.0!))
        Me.TlpPp.Size = New System.Drawing.Size(162, 190)
        Me.TlpPp.TabIndex = 3
        Me.TlpPp.Visible = False
        '
        'lblPPsAllPics
        '
        Me.lblPPsAllPics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPPsAllPics.Location = New System.Drawing.Point(6, 80)
        Me.lblPPsAllPics.Name = "lblPPsAllPics"
        Me.lblPPsAllPics.Size = New System.Drawing.Size(150, 24)
        Me.lblPPsAllPics.TabIndex = 4
        Me.lblPPsAllPics.Text = "כל התמונות"
        Me.lblPPsAllPics.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnExport1PP
        '
        Me.BtnExport1PP.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnExport1PP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExport1PP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnExport1PP.Location = New System.Drawing.Point(6, 43)
        Me.BtnExport1PP.Name = "BtnExport1PP"
        Me.BtnExport1PP.Size = New System.Drawing.Size(150, 31)
        Me.BtnExport1PP.TabIndex = 0
        Me.BtnExport1PP.Text = "תמונה נוכחית למצגת"
        Me.BtnExport1PP.UseVisualStyleBackColor = False
        '
        'lblChoosePpOption
        '
        Me.lblChoosePpOption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblChoosePpOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblChoosePpOption.Location = New System.Drawing.Point(6, 3)
        Me.lblChoosePpOption.Name = "lblChoosePpOption"
        Me.lblChoosePpOption.Size = New System.Drawing.Size(150, 34)
        Me.lblChoosePpOption.TabIndex = 3
        Me.lblChoosePpOption.Text = "בחר באחת מהאפשרויות"
        Me.lblChoosePpOption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnExportAllPP20
        '
        Me.BtnExportAllPP20.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnExportAllPP20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExportAllPP20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnExportAllPP20.Location = New System.Drawing.Point(6, 150)
        Me.BtnExportAllPP20.Name = "BtnExportAllPP20"
        Me.BtnExportAllPP20.Size = New System.Drawing.Size(150, 34)
        Me.BtnExportAllPP20.TabIndex = 2
        Me.BtnExportAllPP20.Text = "20 תמונות בדף"
        Me.BtnExportAllPP20.UseVisualStyleBackColor = False
        '
        'BtnExportAllPP
        '
        Me.BtnExportAllPP.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnExportAllPP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExportAllPP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnExportAllPP.Location = New System.Drawing.Point(6, 110)
        Me.BtnExportAllPP.Name = "BtnExportAllPP"
        Me.BtnExportAllPP.Size = New System.Drawing.Size(150, 31)
        Me.BtnExportAllPP.TabIndex = 1
        Me.BtnExportAllPP.Text = "כל תמונה בדף"
        Me.BtnExportAllPP.UseVisualStyleBackColor = False
        '
        'TlpCopyPic
        '
        Me.TlpCopyPic.BackColor = System.Drawing.Color.LightBlue
        Me.TlpCopyPic.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.OutsetDouble
        Me.TlpCopyPic.ColumnCount = 1
        Me.TlpCopyPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCopyPic.Controls.Add(Me.BtnCopyAllPicsShrink, 0, 3)
        Me.TlpCopyPic.Controls.Add(Me.lblChooseCopyPicOption, 0, 0)
        Me.TlpCopyPic.Controls.Add(Me.BtnCopyAllPicsOriginal, 0, 6)
        Me.TlpCopyPic.Controls.Add(Me.BtnCopy1PicOriginal, 0, 5)
        Me.TlpCopyPic.Controls.Add(Me.BtnCopy1PicsShrink, 0, 2)
        Me.TlpCopyPic.Controls.Add(Me.lblCopyPicShrink, 0, 1)
        Me.TlpCopyPic.Controls.Add(Me.lblCopyPicOriginal, 0, 4)
        Me.TlpCopyPic.Location = New System.Drawing.Point(720, 60)
        Me.TlpCopyPic.Name = "TlpCopyPic"
        Me.TlpCopyPic.RowCount = 7
        Me.TlpCopyPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.TlpCopyPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TlpCopyPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpCopyPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpCopyPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TlpCopyPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpCopyPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpCopyPic.Size = New System.Drawing.Size(162, 263)
        Me.TlpCopyPic.TabIndex = 4
        Me.TlpCopyPic.Visible = False
        '
        'BtnCopyAllPicsShrink
        '
        Me.BtnCopyAllPicsShrink.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnCopyAllPicsShrink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCopyAllPicsShrink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCopyAllPicsShrink.Location = New System.Drawing.Point(6, 116)
        Me.BtnCopyAllPicsShrink.Name = "BtnCopyAllPicsShrink"
        Me.BtnCopyAllPicsShrink.Size = New System.Drawing.Size(150, 29)
        Me.BtnCopyAllPicsShrink.TabIndex = 7
        Me.BtnCopyAllPicsShrink.Text = "העתק את כל התמונות"
        Me.BtnCopyAllPicsShrink.UseVisualStyleBackColor = False
        '
        'lblChooseCopyPicOption
        '
        Me.lblChooseCopyPicOption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblChooseCopyPicOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblChooseCopyPicOption.Location = New System.Drawing.Point(6, 3)
        Me.lblChooseCopyPicOption.Name = "lblChooseCopyPicOption"
        Me.lblChooseCopyPicOption.Size = New System.Drawing.Size(150, 38)
        Me.lblChooseCopyPicOption.TabIndex = 3
        Me.lblChooseCopyPicOption.Text = "בחר באחת מהאפשרויות"
        Me.lblChooseCopyPicOption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnCopyAllPicsOriginal
        '
        Me.BtnCopyAllPicsOriginal.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnCopyAllPicsOriginal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCopyAllPicsOriginal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCopyAllPicsOriginal.Location = New System.Drawing.Point(6, 223)
        Me.BtnCopyAllPicsOriginal.Name = "BtnCopyAllPicsOriginal"
        Me.BtnCopyAllPicsOriginal.Size = New System.Drawing.Size(150, 34)
        Me.BtnCopyAllPicsOriginal.TabIndex = 2
        Me.BtnCopyAllPicsOriginal.Text = "העתק את כל התמונות"
        Me.BtnCopyAllPicsOriginal.UseVisualStyleBackColor = False
        '
        'BtnCopy1PicOriginal
        '
        Me.BtnCopy1PicOriginal.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnCopy1PicOriginal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCopy1PicOriginal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCopy1PicOriginal.Location = New System.Drawing.Point(6, 185)
        Me.BtnCopy1PicOriginal.Name = "BtnCopy1PicOriginal"
        Me.BtnCopy1PicOriginal.Size = New System.Drawing.Size(150, 29)
        Me.BtnCopy1PicOriginal.TabIndex = 1
        Me.BtnCopy1PicOriginal.Text = "העתק תמונה נוכחית"
        Me.BtnCopy1PicOriginal.UseVisualStyleBackColor = False
        '
        'BtnCopy1PicsShrink
        '
        Me.BtnCopy1PicsShrink.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnCopy1PicsShrink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCopy1PicsShrink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCopy1PicsShrink.Location = New System.Drawing.Point(6, 78)
        Me.BtnCopy1PicsShrink.Name = "BtnCopy1PicsShrink"
        Me.BtnCopy1PicsShrink.Size = New System.Drawing.Size(150, 29)
        Me.BtnCopy1PicsShrink.TabIndex = 0
        Me.BtnCopy1PicsShrink.Text = "העתק תמונה נוכחית"
        Me.BtnCopy1PicsShrink.UseVisualStyleBackColor = False
        '
        'lblCopyPicShrink
        '
        Me.lblCopyPicShrink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCopyPicShrink.Location = New System.Drawing.Point(6, 44)
        Me.lblCopyPicShrink.Name = "lblCopyPicShrink"
        Me.lblCopyPicShrink.Size = New System.Drawing.Size(150, 28)
        Me.lblCopyPicShrink.TabIndex = 5
        Me.lblCopyPicShrink.Text = "תמונות מכווצות"
        Me.lblCopyPicShrink.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCopyPicOriginal
        '
        Me.lblCopyPicOriginal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCopyPicOriginal.Location = New System.Drawing.Point(6, 151)
        Me.lblCopyPicOriginal.Name = "lblCopyPicOriginal"
        Me.lblCopyPicOriginal.Size = New System.Drawing.Size(150, 28)
        Me.lblCopyPicOriginal.TabIndex = 6
        Me.lblCopyPicOriginal.Text = "תמונות מקור"
        Me.lblCopyPicOriginal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm20Pics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(859, 456)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpCopyPic)
        Me.Controls.Add(Me.TlpPp)
        Me.Controls.Add(Me.PnlBigPic)
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(63, 20)
        Me.Name = "frm20Pics"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "תמונות"
        Me.TlpTop.ResumeLayout(False)
        Me.TlpLeft.ResumeLayout(False)
        Me.TlpLeft.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpPicInfo.ResumeLayout(False)
        Me.TlpPicInfo.PerformLayout()
        Me.TlpPicInfoIn.ResumeLayout(False)
        Me.TlpPicInfoIn.PerformLayout()
        Me.TlpCommands.ResumeLayout(False)
        Me.tlpControl.ResumeLayout(False)
        Me.TlpControlsAdd.ResumeLayout(False)
        Me.TlpSkeep20.ResumeLayout(False)
        Me.TlpSkeep20.PerformLayout()
        Me.TlpSetTime.ResumeLayout(False)
        Me.TlpSetTime.PerformLayout()
        Me.TlpPicEdit.ResumeLayout(False)
        Me.TlpPicEdit.PerformLayout()
        Me.PnlBigPic.ResumeLayout(False)
        Me.TlpWait.ResumeLayout(False)
        Me.TlpWait.PerformLayout()
        CType(Me.PicBig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpPp.ResumeLayout(False)
        Me.TlpCopyPic.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
