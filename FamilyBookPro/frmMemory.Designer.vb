<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMemory))
        Me.tlpHaim = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpHaimUp = New System.Windows.Forms.TableLayoutPanel()
        Me.lblHaim = New System.Windows.Forms.Label()
        Me.PicHaimSmall = New System.Windows.Forms.PictureBox()
        Me.TlpHaimSide = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnHaimVideo2 = New System.Windows.Forms.Button()
        Me.BtnHaimVideo1 = New System.Windows.Forms.Button()
        Me.BtnHaimWords = New System.Windows.Forms.Button()
        Me.BtnHaimHome = New System.Windows.Forms.Button()
        Me.PnlHaim = New System.Windows.Forms.Panel()
        Me.PicHaim = New System.Windows.Forms.PictureBox()
        Me.WebHaim = New System.Windows.Forms.WebBrowser()
        Me.MPlayerHaim = New AxWMPLib.AxWindowsMediaPlayer()
        Me.TlpNomi = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpNomiTop = New System.Windows.Forms.TableLayoutPanel()
        Me.lblNomi = New System.Windows.Forms.Label()
        Me.BtnNomiHome = New System.Windows.Forms.Button()
        Me.TlpNomiInfo = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpNomiInfoLeft = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpNomiVidShow = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnNomiVid2 = New System.Windows.Forms.Button()
        Me.BtnNomiVid1 = New System.Windows.Forms.Button()
        Me.BtnNomiVid3 = New System.Windows.Forms.Button()
        Me.LblNomiVid = New System.Windows.Forms.Label()
        Me.TlpWebNomi = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnWebNomi10 = New System.Windows.Forms.Button()
        Me.BtnWebNomi9 = New System.Windows.Forms.Button()
        Me.BtnWebNomi8 = New System.Windows.Forms.Button()
        Me.BtnWebNomi7 = New System.Windows.Forms.Button()
        Me.BtnWebNomi6 = New System.Windows.Forms.Button()
        Me.BtnWebNomi5 = New System.Windows.Forms.Button()
        Me.BtnWebNomi4 = New System.Windows.Forms.Button()
        Me.BtnWebNomi3 = New System.Windows.Forms.Button()
        Me.BtnWebNomi2 = New System.Windows.Forms.Button()
        Me.BtnWebNomi1 = New System.Windows.Forms.Button()
        Me.LblNomiWeb = New System.Windows.Forms.Label()
        Me.BtnNomisPics = New System.Windows.Forms.Button()
        Me.PnlNomiContent = New System.Windows.Forms.Panel()
        Me.MPlayerNomiVid = New AxWMPLib.AxWindowsMediaPlayer()
        Me.WebBrowserNomi = New System.Windows.Forms.WebBrowser()
        Me.TlpPics = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpNomiPicsR = New System.Windows.Forms.TableLayoutPanel()
        Me.PicNomiR2 = New System.Windows.Forms.PictureBox()
        Me.PicNomiR1 = New System.Windows.Forms.PictureBox()
        Me.PicNomiR3 = New System.Windows.Forms.PictureBox()
        Me.TlpNomiPicsL = New System.Windows.Forms.TableLayoutPanel()
        Me.PicNomiL1 = New System.Windows.Forms.PictureBox()
        Me.PicNomiL3 = New System.Windows.Forms.PictureBox()
        Me.PicNomiL2 = New System.Windows.Forms.PictureBox()
        Me.PicNomiM = New System.Windows.Forms.PictureBox()
        Me.TmrNomi = New System.Windows.Forms.Timer(Me.components)
        Me.TlpMeir = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblMeirInfo = New System.Windows.Forms.Label()
        Me.lblMierKiclot = New System.Windows.Forms.Label()
        Me.TlpMeirPic = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpMeirTop = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnMeirClose = New System.Windows.Forms.Button()
        Me.MplayerMeir = New AxWMPLib.AxWindowsMediaPlayer()
        Me.PicMeir = New System.Windows.Forms.PictureBox()
        Me.TlpMeirUnder = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpMeirInfo = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblMeir1 = New System.Windows.Forms.Label()
        Me.TmrMeir = New System.Windows.Forms.Timer(Me.components)
        Me.TlpBarasi = New System.Windows.Forms.TableLayoutPanel()
        Me.lblinforevital2 = New System.Windows.Forms.Label()
        Me.lblinforevital1 = New System.Windows.Forms.Label()
        Me.TlpRevitalPic = New System.Windows.Forms.TableLayoutPanel()
        Me.PicRevital = New System.Windows.Forms.PictureBox()
        Me.tlpBarasiClose = New System.Windows.Forms.TableLayoutPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblinforevital3 = New System.Windows.Forms.Label()
        Me.TlpYossi = New System.Windows.Forms.TableLayoutPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblYossi = New System.Windows.Forms.Label()
        Me.TlpYossiPic = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnYossiHome = New System.Windows.Forms.Button()
        Me.tlpHaim.SuspendLayout()
        Me.TlpHaimUp.SuspendLayout()
        CType(Me.PicHaimSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpHaimSide.SuspendLayout()
        Me.PnlHaim.SuspendLayout()
        CType(Me.PicHaim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MPlayerHaim, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpNomi.SuspendLayout()
        Me.TlpNomiTop.SuspendLayout()
        Me.TlpNomiInfo.SuspendLayout()
        Me.TlpNomiInfoLeft.SuspendLayout()
        Me.TlpNomiVidShow.SuspendLayout()
        Me.TlpWebNomi.SuspendLayout()
        Me.PnlNomiContent.SuspendLayout()
        CType(Me.MPlayerNomiVid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpPics.SuspendLayout()
        Me.TlpNomiPicsR.SuspendLayout()
        CType(Me.PicNomiR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNomiR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNomiR3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpNomiPicsL.SuspendLayout()
        CType(Me.PicNomiL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNomiL3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNomiL2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNomiM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpMeir.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TlpMeirPic.SuspendLayout()
        Me.TlpMeirTop.SuspendLayout()
        CType(Me.MplayerMeir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMeir, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpMeirInfo.SuspendLayout()
        Me.TlpBarasi.SuspendLayout()
        Me.TlpRevitalPic.SuspendLayout()
        CType(Me.PicRevital, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpBarasiClose.SuspendLayout()
        Me.TlpYossi.SuspendLayout()
        Me.TlpYossiPic.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpHaim
        '
        Me.tlpHaim.ColumnCount = 3
        Me.tlpHaim.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.2016129!))
        Me.tlpHaim.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 99.79839!))
        Me.tlpHaim.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 97.0!))
        Me.tlpHaim.Controls.Add(Me.TlpHaimUp, 1, 0)
        Me.tlpHaim.Controls.Add(Me.TlpHaimSide, 2, 1)
        Me.tlpHaim.Controls.Add(Me.PnlHaim, 1, 1)
        Me.tlpHaim.Location = New System.Drawing.Point(152, 46)
        Me.tlpHaim.Name = "tlpHaim"
        Me.tlpHaim.RowCount = 3
        Me.tlpHaim.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.0!))
        Me.tlpHaim.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.tlpHaim.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.0!))
        Me.tlpHaim.Size = New System.Drawing.Size(663, 470)
        Me.tlpHaim.TabIndex = 0
        Me.tlpHaim.Visible = False
        '
        'TlpHaimUp
        '
        Me.TlpHaimUp.ColumnCount = 5
        Me.TlpHaimUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TlpHaimUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpHaimUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpHaimUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpHaimUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TlpHaimUp.Controls.Add(Me.lblHaim, 2, 0)
        Me.TlpHaimUp.Controls.Add(Me.PicHaimSmall, 3, 0)
        Me.TlpHaimUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpHaimUp.Location = New System.Drawing.Point(101, 3)
        Me.TlpHaimUp.Name = "TlpHaimUp"
        Me.TlpHaimUp.RowCount = 1
        Me.TlpHaimUp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpHaimUp.Size = New System.Drawing.Size(558, 36)
        Me.TlpHaimUp.TabIndex = 1
        '
        'lblHaim
        '
        Me.lblHaim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHaim.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblHaim.Location = New System.Drawing.Point(144, 0)
        Me.lblHaim.Name = "lblHaim"
        Me.lblHaim.Size = New System.Drawing.Size(273, 36)
        Me.lblHaim.TabIndex = 1
        Me.lblHaim.Text = "אליהו שמעוני בן אהרון ושרה"
        Me.lblHaim.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicHaimSmall
        '
        Me.PicHaimSmall.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicHaimSmall.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicHaimSmall.Location = New System.Drawing.Point(33, 3)
        Me.PicHaimSmall.Name = "PicHaimSmall"
        Me.PicHaimSmall.Size = New System.Drawing.Size(85, 30)
        Me.PicHaimSmall.TabIndex = 0
        Me.PicHaimSmall.TabStop = False
        '
        'TlpHaimSide
        '
        Me.TlpHaimSide.ColumnCount = 1
        Me.TlpHaimSide.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpHaimSide.Controls.Add(Me.BtnHaimVideo2, 0, 2)
        Me.TlpHaimSide.Controls.Add(Me.BtnHaimVideo1, 0, 0)
        Me.TlpHaimSide.Controls.Add(Me.BtnHaimWords, 0, 4)
        Me.TlpHaimSide.Controls.Add(Me.BtnHaimHome, 0, 7)
        Me.TlpHaimSide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpHaimSide.Location = New System.Drawing.Point(3, 45)
        Me.TlpHaimSide.Name = "TlpHaimSide"
        Me.TlpHaimSide.RowCount = 8
        Me.TlpHaimSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.39071!))
        Me.TlpHaimSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.871257!))
        Me.TlpHaimSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.39072!))
        Me.TlpHaimSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.871257!))
        Me.TlpHaimSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 27.76946!))
        Me.TlpHaimSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.871257!))
        Me.TlpHaimSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.83533!))
        Me.TlpHaimSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TlpHaimSide.Size = New System.Drawing.Size(92, 417)
        Me.TlpHaimSide.TabIndex = 2
        '
        'BtnHaimVideo2
        '
        Me.BtnHaimVideo2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHaimVideo2.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnHaimVideo2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHaimVideo2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHaimVideo2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnHaimVideo2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHaimVideo2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHaimVideo2.Location = New System.Drawing.Point(3, 91)
        Me.BtnHaimVideo2.Name = "BtnHaimVideo2"
        Me.BtnHaimVideo2.Size = New System.Drawing.Size(86, 76)
        Me.BtnHaimVideo2.TabIndex = 10
        Me.BtnHaimVideo2.UseVisualStyleBackColor = False
        Me.BtnHaimVideo2.Visible = False
        '
        'BtnHaimVideo1
        '
        Me.BtnHaimVideo1.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnHaimVideo1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHaimVideo1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHaimVideo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnHaimVideo1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnHaimVideo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHaimVideo1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHaimVideo1.Location = New System.Drawing.Point(3, 3)
        Me.BtnHaimVideo1.Name = "BtnHaimVideo1"
        Me.BtnHaimVideo1.Size = New System.Drawing.Size(86, 76)
        Me.BtnHaimVideo1.TabIndex = 9
        Me.BtnHaimVideo1.Text = "מצגת על חייו"
        Me.BtnHaimVideo1.UseVisualStyleBackColor = False
        '
        'BtnHaimWords
        '
        Me.BtnHaimWords.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnHaimWords.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHaimWords.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHaimWords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnHaimWords.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnHaimWords.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHaimWords.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHaimWords.Location = New System.Drawing.Point(3, 179)
        Me.BtnHaimWords.Name = "BtnHaimWords"
        Me.BtnHaimWords.Size = New System.Drawing.Size(86, 91)
        Me.BtnHaimWords.TabIndex = 8
        Me.BtnHaimWords.Text = "מילים לזכרו של דודי היקר אליהו מגדי שמעוני"
        Me.BtnHaimWords.UseVisualStyleBackColor = False
        '
        'BtnHaimHome
        '
        Me.BtnHaimHome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHaimHome.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnHaimHome.BackgroundImage = CType(resources.GetObject("BtnHaimHome.BackgroundImage"), System.Drawing.Image)
        Me.BtnHaimHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHaimHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHaimHome.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnHaimHome.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnHaimHome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHaimHome.Location = New System.Drawing.Point(3, 353)
        Me.BtnHaimHome.Name = "BtnHaimHome"
        Me.BtnHaimHome.Size = New System.Drawing.Size(86, 61)
        Me.BtnHaimHome.TabIndex = 7
        Me.BtnHaimHome.Text = "בית"
        Me.BtnHaimHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHaimHome.UseVisualStyleBackColor = False
        '
        'PnlHaim
        '
        Me.PnlHaim.Controls.Add(Me.PicHaim)
        Me.PnlHaim.Controls.Add(Me.WebHaim)
        Me.PnlHaim.Controls.Add(Me.MPlayerHaim)
        Me.PnlHaim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlHaim.Location = New System.Drawing.Point(101, 45)
        Me.PnlHaim.Name = "PnlHaim"
        Me.PnlHaim.Size = New System.Drawing.Size(558, 417)
        Me.PnlHaim.TabIndex = 3
        '
        'PicHaim
        '
        Me.PicHaim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicHaim.Location = New System.Drawing.Point(66, 138)
        Me.PicHaim.Name = "PicHaim"
        Me.PicHaim.Size = New System.Drawing.Size(438, 255)
        Me.PicHaim.TabIndex = 1
        Me.PicHaim.TabStop = False
        Me.PicHaim.Visible = False
        '
        'WebHaim
        '
        Me.WebHaim.Location = New System.Drawing.Point(9, 211)
        Me.WebHaim.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebHaim.Name = "WebHaim"
        Me.WebHaim.Size = New System.Drawing.Size(98, 127)
        Me.WebHaim.TabIndex = 3
        Me.WebHaim.Visible = False
        '
        'MPlayerHaim
        '
        Me.MPlayerHaim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MPlayerHaim.Enabled = True
        Me.MPlayerHaim.Location = New System.Drawing.Point(0, 0)
        Me.MPlayerHaim.Name = "MPlayerHaim"
        Me.MPlayerHaim.OcxState = CType(resources.GetObject("MPlayerHaim.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MPlayerHaim.Size = New System.Drawing.Size(558, 417)
        Me.MPlayerHaim.TabIndex = 2
        '
        'TlpNomi
        '
        Me.TlpNomi.ColumnCount = 1
        Me.TlpNomi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpNomi.Controls.Add(Me.TlpNomiTop, 0, 0)
        Me.TlpNomi.Controls.Add(Me.TlpNomiInfo, 0, 1)
        Me.TlpNomi.Location = New System.Drawing.Point(350, 1)
        Me.TlpNomi.Name = "TlpNomi"
        Me.TlpNomi.RowCount = 2
        Me.TlpNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpNomi.Size = New System.Drawing.Size(429, 467)
        Me.TlpNomi.TabIndex = 1
        Me.TlpNomi.Visible = False
        '
        'TlpNomiTop
        '
        Me.TlpNomiTop.ColumnCount = 5
        Me.TlpNomiTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.263158!))
        Me.TlpNomiTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.05263!))
        Me.TlpNomiTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 52.63158!))
        Me.TlpNomiTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.05263!))
        Me.TlpNomiTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpNomiTop.Controls.Add(Me.lblNomi, 2, 0)
        Me.TlpNomiTop.Controls.Add(Me.BtnNomiHome, 4, 0)
        Me.TlpNomiTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpNomiTop.Location = New System.Drawing.Point(3, 3)
        Me.TlpNomiTop.Name = "TlpNomiTop"
        Me.TlpNomiTop.RowCount = 1
        Me.TlpNomiTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpNomiTop.Size = New System.Drawing.Size(423, 64)
        Me.TlpNomiTop.TabIndex = 2
        '
        'lblNomi
        '
        Me.lblNomi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNomi.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblNomi.Location = New System.Drawing.Point(149, 0)
        Me.lblNomi.Name = "lblNomi"
        Me.lblNomi.Size = New System.Drawing.Size(179, 64)
        Me.lblNomi.TabIndex = 1
        Me.lblNomi.Text = "רינה מזרחי"
        Me.lblNomi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnNomiHome
        '
        Me.BtnNomiHome.BackColor = System.Drawing.Color.SlateGray
        Me.BtnNomiHome.BackgroundImage = CType(resources.GetObject("BtnNomiHome.BackgroundImage"), System.Drawing.Image)
        Me.BtnNomiHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnNomiHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNomiHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnNomiHome.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnNomiHome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnNomiHome.Location = New System.Drawing.Point(3, 3)
        Me.BtnNomiHome.Name = "BtnNomiHome"
        Me.BtnNomiHome.Size = New System.Drawing.Size(66, 58)
        Me.BtnNomiHome.TabIndex = 8
        Me.BtnNomiHome.Text = "בית"
        Me.BtnNomiHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnNomiHome.UseVisualStyleBackColor = False
        '
        'TlpNomiInfo
        '
        Me.TlpNomiInfo.ColumnCount = 2
        Me.TlpNomiInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TlpNomiInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpNomiInfo.Controls.Add(Me.TlpNomiInfoLeft, 1, 0)
        Me.TlpNomiInfo.Controls.Add(Me.PnlNomiContent, 0, 0)
        Me.TlpNomiInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpNomiInfo.Location = New System.Drawing.Point(3, 73)
        Me.TlpNomiInfo.Name = "TlpNomiInfo"
        Me.TlpNomiInfo.RowCount = 1
        Me.TlpNomiInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpNomiInfo.Size = New System.Drawing.Size(423, 391)
        Me.TlpNomiInfo.TabIndex = 3
        '
        'TlpNomiInfoLeft
        '
        Me.TlpNomiInfoLeft.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpNomiInfoLeft.ColumnCount = 1
        Me.TlpNomiInfoLeft.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpNomiInfoLeft.Controls.Add(Me.TlpNomiVidShow, 0, 2)
        Me.TlpNomiInfoLeft.Controls.Add(Me.TlpWebNomi, 0, 4)
        Me.TlpNomiInfoLeft.Controls.Add(Me.BtnNomisPics, 0, 0)
        Me.TlpNomiInfoLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpNomiInfoLeft.Location = New System.Drawing.Point(3, 3)
        Me.TlpNomiInfoLeft.Name = "TlpNomiInfoLeft"
        Me.TlpNomiInfoLeft.RowCount = 5
        Me.TlpNomiInfoLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpNomiInfoLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpNomiInfoLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 28.0!))
        Me.TlpNomiInfoLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpNomiInfoLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 58.0!))
        Me.TlpNomiInfoLeft.Size = New System.Drawing.Size(79, 385)
        Me.TlpNomiInfoLeft.TabIndex = 0
        '
        'TlpNomiVidShow
        '
        Me.TlpNomiVidShow.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpNomiVidShow.ColumnCount = 1
        Me.TlpNomiVidShow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpNomiVidShow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpNomiVidShow.Controls.Add(Me.BtnNomiVid2, 0, 2)
        Me.TlpNomiVidShow.Controls.Add(Me.BtnNomiVid1, 0, 1)
        Me.TlpNomiVidShow.Controls.Add(Me.BtnNomiVid3, 0, 3)
        Me.TlpNomiVidShow.Controls.Add(Me.LblNomiVid, 0, 0)
        Me.TlpNomiVidShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpNomiVidShow.Location = New System.Drawing.Point(4, 50)
        Me.TlpNomiVidShow.Name = "TlpNomiVidShow"
        Me.TlpNomiVidShow.RowCount = 4
        Me.TlpNomiVidShow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpNomiVidShow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpNomiVidShow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpNomiVidShow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpNomiVidShow.Size = New System.Drawing.Size(71, 100)
        Me.TlpNomiVidShow.TabIndex = 3
        '
        'BtnNomiVid2
        '
        Me.BtnNomiVid2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNomiVid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnNomiVid2.Location = New System.Drawing.Point(4, 52)
        Me.BtnNomiVid2.Name = "BtnNomiVid2"
        Me.BtnNomiVid2.Size = New System.Drawing.Size(63, 17)
        Me.BtnNomiVid2.TabIndex = 4
        Me.BtnNomiVid2.Text = "2"
        Me.BtnNomiVid2.UseVisualStyleBackColor = True
        '
        'BtnNomiVid1
        '
        Me.BtnNomiVid1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNomiVid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnNomiVid1.Location = New System.Drawing.Point(4, 28)
        Me.BtnNomiVid1.Name = "BtnNomiVid1"
        Me.BtnNomiVid1.Size = New System.Drawing.Size(63, 17)
        Me.BtnNomiVid1.TabIndex = 2
        Me.BtnNomiVid1.Text = "1"
        Me.BtnNomiVid1.UseVisualStyleBackColor = True
        '
        'BtnNomiVid3
        '
        Me.BtnNomiVid3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNomiVid3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnNomiVid3.Location = New System.Drawing.Point(4, 76)
        Me.BtnNomiVid3.Name = "BtnNomiVid3"
        Me.BtnNomiVid3.Size = New System.Drawing.Size(63, 20)
        Me.BtnNomiVid3.TabIndex = 3
        Me.BtnNomiVid3.Text = "3"
        Me.BtnNomiVid3.UseVisualStyleBackColor = True
        '
        'LblNomiVid
        '
        Me.LblNomiVid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblNomiVid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblNomiVid.Location = New System.Drawing.Point(4, 1)
        Me.LblNomiVid.Name = "LblNomiVid"
        Me.LblNomiVid.Size = New System.Drawing.Size(63, 23)
        Me.LblNomiVid.TabIndex = 5
        Me.LblNomiVid.Text = "קטעי וידאו"
        Me.LblNomiVid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpWebNomi
        '
        Me.TlpWebNomi.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpWebNomi.ColumnCount = 1
        Me.TlpWebNomi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpWebNomi.Controls.Add(Me.BtnWebNomi10, 0, 10)
        Me.TlpWebNomi.Controls.Add(Me.BtnWebNomi9, 0, 9)
        Me.TlpWebNomi.Controls.Add(Me.BtnWebNomi8, 0, 8)
        Me.TlpWebNomi.Controls.Add(Me.BtnWebNomi7, 0, 7)
        Me.TlpWebNomi.Controls.Add(Me.BtnWebNomi6, 0, 6)
        Me.TlpWebNomi.Controls.Add(Me.BtnWebNomi5, 0, 5)
        Me.TlpWebNomi.Controls.Add(Me.BtnWebNomi4, 0, 4)
        Me.TlpWebNomi.Controls.Add(Me.BtnWebNomi3, 0, 3)
        Me.TlpWebNomi.Controls.Add(Me.BtnWebNomi2, 0, 2)
        Me.TlpWebNomi.Controls.Add(Me.BtnWebNomi1, 0, 1)
        Me.TlpWebNomi.Controls.Add(Me.LblNomiWeb, 0, 0)
        Me.TlpWebNomi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpWebNomi.Location = New System.Drawing.Point(4, 165)
        Me.TlpWebNomi.Name = "TlpWebNomi"
        Me.TlpWebNomi.RowCount = 11
        Me.TlpWebNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpWebNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.0!))
        Me.TlpWebNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.0!))
        Me.TlpWebNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.0!))
        Me.TlpWebNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.0!))
        Me.TlpWebNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.0!))
        Me.TlpWebNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.0!))
        Me.TlpWebNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.0!))
        Me.TlpWebNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.0!))
        Me.TlpWebNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.0!))
        Me.TlpWebNomi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.0!))
        Me.TlpWebNomi.Size = New System.Drawing.Size(71, 216)
        Me.TlpWebNomi.TabIndex = 4
        '
        'BtnWebNomi10
        '
        Me.BtnWebNomi10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnWebNomi10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnWebNomi10.Location = New System.Drawing.Point(4, 196)
        Me.BtnWebNomi10.Name = "BtnWebNomi10"
        Me.BtnWebNomi10.Size = New System.Drawing.Size(63, 16)
        Me.BtnWebNomi10.TabIndex = 13
        Me.BtnWebNomi10.Text = "העתיד"
        Me.BtnWebNomi10.UseVisualStyleBackColor = True
        '
        'BtnWebNomi9
        '
        Me.BtnWebNomi9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnWebNomi9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnWebNomi9.Location = New System.Drawing.Point(4, 177)
        Me.BtnWebNomi9.Name = "BtnWebNomi9"
        Me.BtnWebNomi9.Size = New System.Drawing.Size(63, 12)
        Me.BtnWebNomi9.TabIndex = 12
        Me.BtnWebNomi9.Text = "סיכונים"
        Me.BtnWebNomi9.UseVisualStyleBackColor = True
        '
        'BtnWebNomi8
        '
        Me.BtnWebNomi8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnWebNomi8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnWebNomi8.Location = New System.Drawing.Point(4, 158)
        Me.BtnWebNomi8.Name = "BtnWebNomi8"
        Me.BtnWebNomi8.Size = New System.Drawing.Size(63, 12)
        Me.BtnWebNomi8.TabIndex = 11
        Me.BtnWebNomi8.Text = "סימפטומים"
        Me.BtnWebNomi8.UseVisualStyleBackColor = True
        '
        'BtnWebNomi7
        '
        Me.BtnWebNomi7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnWebNomi7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnWebNomi7.Location = New System.Drawing.Point(4, 139)
        Me.BtnWebNomi7.Name = "BtnWebNomi7"
        Me.BtnWebNomi7.Size = New System.Drawing.Size(63, 12)
        Me.BtnWebNomi7.TabIndex = 10
        Me.BtnWebNomi7.Text = "נפיצות המחלה"
        Me.BtnWebNomi7.UseVisualStyleBackColor = True
        '
        'BtnWebNomi6
        '
        Me.BtnWebNomi6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnWebNomi6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnWebNomi6.Location = New System.Drawing.Point(4, 120)
        Me.BtnWebNomi6.Name = "BtnWebNomi6"
        Me.BtnWebNomi6.Size = New System.Drawing.Size(63, 12)
        Me.BtnWebNomi6.TabIndex = 9
        Me.BtnWebNomi6.Text = "הגורם למחלה"
        Me.BtnWebNomi6.UseVisualStyleBackColor = True
        '
        'BtnWebNomi5
        '
        Me.BtnWebNomi5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnWebNomi5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnWebNomi5.Location = New System.Drawing.Point(4, 101)
        Me.BtnWebNomi5.Name = "BtnWebNomi5"
        Me.BtnWebNomi5.Size = New System.Drawing.Size(63, 12)
        Me.BtnWebNomi5.TabIndex = 8
        Me.BtnWebNomi5.Text = "סיפור העורך 3"
        Me.BtnWebNomi5.UseVisualStyleBackColor = True
        '
        'BtnWebNomi4
        '
        Me.BtnWebNomi4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnWebNomi4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnWebNomi4.Location = New System.Drawing.Point(4, 82)
        Me.BtnWebNomi4.Name = "BtnWebNomi4"
        Me.BtnWebNomi4.Size = New System.Drawing.Size(63, 12)
        Me.BtnWebNomi4.TabIndex = 7
        Me.BtnWebNomi4.Text = "סיפור העורך 2"
        Me.BtnWebNomi4.UseVisualStyleBackColor = True
        '
        'BtnWebNomi3
        '
        Me.BtnWebNomi3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnWebNomi3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnWebNomi3.Location = New System.Drawing.Point(4, 63)
        Me.BtnWebNomi3.Name = "BtnWebNomi3"
        Me.BtnWebNomi3.Size = New System.Drawing.Size(63, 12)
        Me.BtnWebNomi3.TabIndex = 6
        Me.BtnWebNomi3.Text = "סיפור העורך 1"
        Me.BtnWebNomi3.UseVisualStyleBackColor = True
        '
        'BtnWebNomi2
        '
        Me.BtnWebNomi2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnWebNomi2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnWebNomi2.Location = New System.Drawing.Point(4, 44)
        Me.BtnWebNomi2.Name = "BtnWebNomi2"
        Me.BtnWebNomi2.Size = New System.Drawing.Size(63, 12)
        Me.BtnWebNomi2.TabIndex = 5
        Me.BtnWebNomi2.Text = "המחלה"
        Me.BtnWebNomi2.UseVisualStyleBackColor = True
        '
        'BtnWebNomi1
        '
        Me.BtnWebNomi1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnWebNomi1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnWebNomi1.Location = New System.Drawing.Point(4, 25)
        Me.BtnWebNomi1.Name = "BtnWebNomi1"
        Me.BtnWebNomi1.Size = New System.Drawing.Size(63, 12)
        Me.BtnWebNomi1.TabIndex = 4
        Me.BtnWebNomi1.Text = "ראשי"
        Me.BtnWebNomi1.UseVisualStyleBackColor = True
        '
        'LblNomiWeb
        '
        Me.LblNomiWeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblNomiWeb.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblNomiWeb.Location = New System.Drawing.Point(4, 1)
        Me.LblNomiWeb.Name = "LblNomiWeb"
        Me.LblNomiWeb.Size = New System.Drawing.Size(63, 20)
        Me.LblNomiWeb.TabIndex = 0
        Me.LblNomiWeb.Text = "על המחלה"
        Me.LblNomiWeb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnNomisPics
        '
        Me.BtnNomisPics.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNomisPics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnNomisPics.Location = New System.Drawing.Point(4, 4)
        Me.BtnNomisPics.Name = "BtnNomisPics"
        Me.BtnNomisPics.Size = New System.Drawing.Size(71, 31)
        Me.BtnNomisPics.TabIndex = 5
        Me.BtnNomisPics.Text = "תמונות"
        Me.BtnNomisPics.UseVisualStyleBackColor = True
        '
        'PnlNomiContent
        '
        Me.PnlNomiContent.Controls.Add(Me.MPlayerNomiVid)
        Me.PnlNomiContent.Controls.Add(Me.WebBrowserNomi)
        Me.PnlNomiContent.Controls.Add(Me.TlpPics)
        Me.PnlNomiContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlNomiContent.Location = New System.Drawing.Point(88, 3)
        Me.PnlNomiContent.Name = "PnlNomiContent"
        Me.PnlNomiContent.Size = New System.Drawing.Size(332, 385)
        Me.PnlNomiContent.TabIndex = 1
        '
        'MPlayerNomiVid
        '
        Me.MPlayerNomiVid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MPlayerNomiVid.Enabled = True
        Me.MPlayerNomiVid.Location = New System.Drawing.Point(0, 0)
        Me.MPlayerNomiVid.Name = "MPlayerNomiVid"
        Me.MPlayerNomiVid.OcxState = CType(resources.GetObject("MPlayerNomiVid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MPlayerNomiVid.Size = New System.Drawing.Size(332, 385)
        Me.MPlayerNomiVid.TabIndex = 3
        Me.MPlayerNomiVid.Visible = False
        '
        'WebBrowserNomi
        '
        Me.WebBrowserNomi.Location = New System.Drawing.Point(174, 203)
        Me.WebBrowserNomi.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowserNomi.Name = "WebBrowserNomi"
        Me.WebBrowserNomi.ScriptErrorsSuppressed = True
        Me.WebBrowserNomi.Size = New System.Drawing.Size(72, 36)
        Me.WebBrowserNomi.TabIndex = 2
        Me.WebBrowserNomi.Visible = False
        '
        'TlpPics
        '
        Me.TlpPics.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpPics.ColumnCount = 3
        Me.TlpPics.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpPics.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpPics.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpPics.Controls.Add(Me.TlpNomiPicsR, 0, 0)
        Me.TlpPics.Controls.Add(Me.TlpNomiPicsL, 2, 0)
        Me.TlpPics.Controls.Add(Me.PicNomiM, 1, 0)
        Me.TlpPics.Location = New System.Drawing.Point(47, 24)
        Me.TlpPics.Name = "TlpPics"
        Me.TlpPics.RowCount = 1
        Me.TlpPics.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpPics.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 155.0!))
        Me.TlpPics.Size = New System.Drawing.Size(187, 156)
        Me.TlpPics.TabIndex = 0
        '
        'TlpNomiPicsR
        '
        Me.TlpNomiPicsR.ColumnCount = 1
        Me.TlpNomiPicsR.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpNomiPicsR.Controls.Add(Me.PicNomiR2, 0, 3)
        Me.TlpNomiPicsR.Controls.Add(Me.PicNomiR1, 0, 1)
        Me.TlpNomiPicsR.Controls.Add(Me.PicNomiR3, 0, 5)
        Me.TlpNomiPicsR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpNomiPicsR.Location = New System.Drawing.Point(153, 4)
        Me.TlpNomiPicsR.Name = "TlpNomiPicsR"
        Me.TlpNomiPicsR.RowCount = 7
        Me.TlpNomiPicsR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.0!))
        Me.TlpNomiPicsR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 37.0!))
        Me.TlpNomiPicsR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpNomiPicsR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpNomiPicsR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpNomiPicsR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 37.0!))
        Me.TlpNomiPicsR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.0!))
        Me.TlpNomiPicsR.Size = New System.Drawing.Size(30, 148)
        Me.TlpNomiPicsR.TabIndex = 0
        '
        'PicNomiR2
        '
        Me.PicNomiR2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNomiR2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicNomiR2.Location = New System.Drawing.Point(3, 60)
        Me.PicNomiR2.Name = "PicNomiR2"
        Me.PicNomiR2.Size = New System.Drawing.Size(24, 23)
        Me.PicNomiR2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNomiR2.TabIndex = 5
        Me.PicNomiR2.TabStop = False
        '
        'PicNomiR1
        '
        Me.PicNomiR1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNomiR1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicNomiR1.Location = New System.Drawing.Point(3, 4)
        Me.PicNomiR1.Name = "PicNomiR1"
        Me.PicNomiR1.Size = New System.Drawing.Size(24, 48)
        Me.PicNomiR1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNomiR1.TabIndex = 3
        Me.PicNomiR1.TabStop = False
        '
        'PicNomiR3
        '
        Me.PicNomiR3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNomiR3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicNomiR3.Location = New System.Drawing.Point(3, 91)
        Me.PicNomiR3.Name = "PicNomiR3"
        Me.PicNomiR3.Size = New System.Drawing.Size(24, 48)
        Me.PicNomiR3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNomiR3.TabIndex = 4
        Me.PicNomiR3.TabStop = False
        '
        'TlpNomiPicsL
        '
        Me.TlpNomiPicsL.ColumnCount = 1
        Me.TlpNomiPicsL.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpNomiPicsL.Controls.Add(Me.PicNomiL1, 0, 5)
        Me.TlpNomiPicsL.Controls.Add(Me.PicNomiL3, 0, 1)
        Me.TlpNomiPicsL.Controls.Add(Me.PicNomiL2, 0, 3)
        Me.TlpNomiPicsL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpNomiPicsL.Location = New System.Drawing.Point(4, 4)
        Me.TlpNomiPicsL.Name = "TlpNomiPicsL"
        Me.TlpNomiPicsL.RowCount = 7
        Me.TlpNomiPicsL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.0!))
        Me.TlpNomiPicsL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 37.0!))
        Me.TlpNomiPicsL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpNomiPicsL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpNomiPicsL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpNomiPicsL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 37.0!))
        Me.TlpNomiPicsL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.0!))
        Me.TlpNomiPicsL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpNomiPicsL.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpNomiPicsL.Size = New System.Drawing.Size(32, 148)
        Me.TlpNomiPicsL.TabIndex = 1
        '
        'PicNomiL1
        '
        Me.PicNomiL1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNomiL1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicNomiL1.Location = New System.Drawing.Point(3, 91)
        Me.PicNomiL1.Name = "PicNomiL1"
        Me.PicNomiL1.Size = New System.Drawing.Size(26, 48)
        Me.PicNomiL1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNomiL1.TabIndex = 4
        Me.PicNomiL1.TabStop = False
        '
        'PicNomiL3
        '
        Me.PicNomiL3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNomiL3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicNomiL3.Location = New System.Drawing.Point(3, 4)
        Me.PicNomiL3.Name = "PicNomiL3"
        Me.PicNomiL3.Size = New System.Drawing.Size(26, 48)
        Me.PicNomiL3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNomiL3.TabIndex = 3
        Me.PicNomiL3.TabStop = False
        '
        'PicNomiL2
        '
        Me.PicNomiL2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNomiL2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicNomiL2.Location = New System.Drawing.Point(3, 60)
        Me.PicNomiL2.Name = "PicNomiL2"
        Me.PicNomiL2.Size = New System.Drawing.Size(26, 23)
        Me.PicNomiL2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNomiL2.TabIndex = 5
        Me.PicNomiL2.TabStop = False
        '
        'PicNomiM
        '
        Me.PicNomiM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNomiM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicNomiM.Location = New System.Drawing.Point(43, 4)
        Me.PicNomiM.Name = "PicNomiM"
        Me.PicNomiM.Size = New System.Drawing.Size(103, 148)
        Me.PicNomiM.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNomiM.TabIndex = 2
        Me.PicNomiM.TabStop = False
        '
        'TlpMeir
        '
        Me.TlpMeir.ColumnCount = 2
        Me.TlpMeir.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpMeir.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpMeir.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TlpMeir.Controls.Add(Me.TlpMeirPic, 1, 0)
        Me.TlpMeir.Location = New System.Drawing.Point(12, 98)
        Me.TlpMeir.Name = "TlpMeir"
        Me.TlpMeir.RowCount = 1
        Me.TlpMeir.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpMeir.Size = New System.Drawing.Size(312, 434)
        Me.TlpMeir.TabIndex = 2
        Me.TlpMeir.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblMeirInfo, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.lblMierKiclot, 0, 4)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(159, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 7
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.036855!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.371007!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.029484!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.82801!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.28501!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.44226!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.007371!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(150, 428)
        Me.TableLayoutPanel2.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 42)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "1959 - 19.10.2005"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 17)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "זצ""ל"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 31)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "נחום ברקאי"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 21)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "הרה""ג"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeirInfo
        '
        Me.lblMeirInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMeirInfo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMeirInfo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMeirInfo.Location = New System.Drawing.Point(3, 163)
        Me.lblMeirInfo.Name = "lblMeirInfo"
        Me.lblMeirInfo.Size = New System.Drawing.Size(144, 258)
        Me.lblMeirInfo.TabIndex = 4
        Me.lblMeirInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMierKiclot
        '
        Me.lblMierKiclot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMierKiclot.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMierKiclot.Location = New System.Drawing.Point(3, 111)
        Me.lblMierKiclot.Name = "lblMierKiclot"
        Me.lblMierKiclot.Size = New System.Drawing.Size(144, 52)
        Me.lblMierKiclot.TabIndex = 5
        Me.lblMierKiclot.Text = "כִכְלוֹת כוֹחִי"
        Me.lblMierKiclot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpMeirPic
        '
        Me.TlpMeirPic.ColumnCount = 1
        Me.TlpMeirPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpMeirPic.Controls.Add(Me.TlpMeirTop, 0, 0)
        Me.TlpMeirPic.Controls.Add(Me.PicMeir, 0, 1)
        Me.TlpMeirPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpMeirPic.Location = New System.Drawing.Point(3, 3)
        Me.TlpMeirPic.Name = "TlpMeirPic"
        Me.TlpMeirPic.RowCount = 2
        Me.TlpMeirPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpMeirPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpMeirPic.Size = New System.Drawing.Size(150, 428)
        Me.TlpMeirPic.TabIndex = 4
        '
        'TlpMeirTop
        '
        Me.TlpMeirTop.ColumnCount = 5
        Me.TlpMeirTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.263158!))
        Me.TlpMeirTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.05263!))
        Me.TlpMeirTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 52.63158!))
        Me.TlpMeirTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.05263!))
        Me.TlpMeirTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TlpMeirTop.Controls.Add(Me.BtnMeirClose, 4, 0)
        Me.TlpMeirTop.Controls.Add(Me.MplayerMeir, 2, 0)
        Me.TlpMeirTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpMeirTop.Location = New System.Drawing.Point(3, 3)
        Me.TlpMeirTop.Name = "TlpMeirTop"
        Me.TlpMeirTop.RowCount = 1
        Me.TlpMeirTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpMeirTop.Size = New System.Drawing.Size(144, 64)
        Me.TlpMeirTop.TabIndex = 3
        '
        'BtnMeirClose
        '
        Me.BtnMeirClose.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnMeirClose.BackgroundImage = CType(resources.GetObject("BtnMeirClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnMeirClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnMeirClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMeirClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMeirClose.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnMeirClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnMeirClose.Location = New System.Drawing.Point(3, 3)
        Me.BtnMeirClose.Name = "BtnMeirClose"
        Me.BtnMeirClose.Size = New System.Drawing.Size(96, 58)
        Me.BtnMeirClose.TabIndex = 8
        Me.BtnMeirClose.Text = "בית"
        Me.BtnMeirClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnMeirClose.UseVisualStyleBackColor = False
        '
        'MplayerMeir
        '
        Me.MplayerMeir.Enabled = True
        Me.MplayerMeir.Location = New System.Drawing.Point(114, 3)
        Me.MplayerMeir.Name = "MplayerMeir"
        Me.MplayerMeir.OcxState = CType(resources.GetObject("MplayerMeir.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MplayerMeir.Size = New System.Drawing.Size(16, 29)
        Me.MplayerMeir.TabIndex = 9
        Me.MplayerMeir.Visible = False
        '
        'PicMeir
        '
        Me.PicMeir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicMeir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicMeir.Location = New System.Drawing.Point(3, 73)
        Me.PicMeir.Name = "PicMeir"
        Me.PicMeir.Size = New System.Drawing.Size(144, 352)
        Me.PicMeir.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMeir.TabIndex = 4
        Me.PicMeir.TabStop = False
        '
        'TlpMeirUnder
        '
        Me.TlpMeirUnder.ColumnCount = 2
        Me.TlpMeirUnder.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpMeirUnder.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpMeirUnder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpMeirUnder.Location = New System.Drawing.Point(0, 0)
        Me.TlpMeirUnder.Name = "TlpMeirUnder"
        Me.TlpMeirUnder.RowCount = 1
        Me.TlpMeirUnder.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpMeirUnder.Size = New System.Drawing.Size(200, 100)
        Me.TlpMeirUnder.TabIndex = 0
        '
        'TlpMeirInfo
        '
        Me.TlpMeirInfo.ColumnCount = 1
        Me.TlpMeirInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpMeirInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpMeirInfo.Controls.Add(Me.Label3, 0, 3)
        Me.TlpMeirInfo.Controls.Add(Me.Label2, 0, 2)
        Me.TlpMeirInfo.Controls.Add(Me.Label1, 0, 1)
        Me.TlpMeirInfo.Controls.Add(Me.lblMeir1, 0, 0)
        Me.TlpMeirInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpMeirInfo.Location = New System.Drawing.Point(34, 3)
        Me.TlpMeirInfo.Name = "TlpMeirInfo"
        Me.TlpMeirInfo.RowCount = 7
        Me.TlpMeirInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.878049!))
        Me.TlpMeirInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.317073!))
        Me.TlpMeirInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.439024!))
        Me.TlpMeirInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.756098!))
        Me.TlpMeirInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.19512!))
        Me.TlpMeirInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.97561!))
        Me.TlpMeirInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.439024!))
        Me.TlpMeirInfo.Size = New System.Drawing.Size(24, 422)
        Me.TlpMeirInfo.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 41)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "1959 - 19.10.2005"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 10)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "זצ""ל"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 30)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "נחום ברקאי"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMeir1
        '
        Me.lblMeir1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMeir1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMeir1.Location = New System.Drawing.Point(3, 0)
        Me.lblMeir1.Name = "lblMeir1"
        Me.lblMeir1.Size = New System.Drawing.Size(18, 20)
        Me.lblMeir1.TabIndex = 0
        Me.lblMeir1.Text = "הרה""ג"
        Me.lblMeir1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TmrMeir
        '
        Me.TmrMeir.Interval = 1000
        '
        'TlpBarasi
        '
        Me.TlpBarasi.ColumnCount = 3
        Me.TlpBarasi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.086957!))
        Me.TlpBarasi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 97.82609!))
        Me.TlpBarasi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.086957!))
        Me.TlpBarasi.Controls.Add(Me.lblinforevital2, 1, 3)
        Me.TlpBarasi.Controls.Add(Me.lblinforevital1, 1, 2)
        Me.TlpBarasi.Controls.Add(Me.TlpRevitalPic, 1, 1)
        Me.TlpBarasi.Controls.Add(Me.lblinforevital3, 1, 4)
        Me.TlpBarasi.Location = New System.Drawing.Point(24, 14)
        Me.TlpBarasi.Name = "TlpBarasi"
        Me.TlpBarasi.RowCount = 6
        Me.TlpBarasi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.086957!))
        Me.TlpBarasi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.21739!))
        Me.TlpBarasi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.86957!))
        Me.TlpBarasi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.86957!))
        Me.TlpBarasi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.86957!))
        Me.TlpBarasi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.086957!))
        Me.TlpBarasi.Size = New System.Drawing.Size(285, 229)
        Me.TlpBarasi.TabIndex = 3
        Me.TlpBarasi.Visible = False
        '
        'lblinforevital2
        '
        Me.lblinforevital2.AutoSize = True
        Me.lblinforevital2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblinforevital2.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblinforevital2.Location = New System.Drawing.Point(7, 175)
        Me.lblinforevital2.Name = "lblinforevital2"
        Me.lblinforevital2.Size = New System.Drawing.Size(272, 24)
        Me.lblinforevital2.TabIndex = 0
        Me.lblinforevital2.Text = "13.08.2002 - 1975"
        Me.lblinforevital2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblinforevital1
        '
        Me.lblinforevital1.AutoSize = True
        Me.lblinforevital1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblinforevital1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblinforevital1.Location = New System.Drawing.Point(7, 151)
        Me.lblinforevital1.Name = "lblinforevital1"
        Me.lblinforevital1.Size = New System.Drawing.Size(272, 24)
        Me.lblinforevital1.TabIndex = 1
        Me.lblinforevital1.Text = "לזיכרה של הדס פרידמן"
        Me.lblinforevital1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpRevitalPic
        '
        Me.TlpRevitalPic.ColumnCount = 3
        Me.TlpRevitalPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TlpRevitalPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpRevitalPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TlpRevitalPic.Controls.Add(Me.PicRevital, 1, 0)
        Me.TlpRevitalPic.Controls.Add(Me.tlpBarasiClose, 2, 0)
        Me.TlpRevitalPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpRevitalPic.Location = New System.Drawing.Point(7, 5)
        Me.TlpRevitalPic.Name = "TlpRevitalPic"
        Me.TlpRevitalPic.RowCount = 1
        Me.TlpRevitalPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpRevitalPic.Size = New System.Drawing.Size(272, 143)
        Me.TlpRevitalPic.TabIndex = 2
        '
        'PicRevital
        '
        Me.PicRevital.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicRevital.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicRevital.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicRevital.Location = New System.Drawing.Point(99, 3)
        Me.PicRevital.Name = "PicRevital"
        Me.PicRevital.Size = New System.Drawing.Size(75, 137)
        Me.PicRevital.TabIndex = 0
        Me.PicRevital.TabStop = False
        '
        'tlpBarasiClose
        '
        Me.tlpBarasiClose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpBarasiClose.ColumnCount = 3
        Me.tlpBarasiClose.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBarasiClose.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.00001!))
        Me.tlpBarasiClose.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpBarasiClose.Controls.Add(Me.Button1, 2, 0)
        Me.tlpBarasiClose.Location = New System.Drawing.Point(3, 3)
        Me.tlpBarasiClose.Name = "tlpBarasiClose"
        Me.tlpBarasiClose.RowCount = 3
        Me.tlpBarasiClose.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpBarasiClose.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBarasiClose.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBarasiClose.Size = New System.Drawing.Size(57, 137)
        Me.tlpBarasiClose.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SlateGray
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(2, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(54, 54)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "בית"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lblinforevital3
        '
        Me.lblinforevital3.AutoSize = True
        Me.lblinforevital3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblinforevital3.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblinforevital3.Location = New System.Drawing.Point(7, 199)
        Me.lblinforevital3.Name = "lblinforevital3"
        Me.lblinforevital3.Size = New System.Drawing.Size(272, 24)
        Me.lblinforevital3.TabIndex = 3
        Me.lblinforevital3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpYossi
        '
        Me.TlpYossi.ColumnCount = 1
        Me.TlpYossi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpYossi.Controls.Add(Me.Label10, 0, 1)
        Me.TlpYossi.Controls.Add(Me.Label11, 0, 2)
        Me.TlpYossi.Controls.Add(Me.lblYossi, 0, 0)
        Me.TlpYossi.Controls.Add(Me.TlpYossiPic, 0, 3)
        Me.TlpYossi.Location = New System.Drawing.Point(3, 108)
        Me.TlpYossi.Name = "TlpYossi"
        Me.TlpYossi.RowCount = 4
        Me.TlpYossi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpYossi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpYossi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpYossi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TlpYossi.Size = New System.Drawing.Size(184, 205)
        Me.TlpYossi.TabIndex = 4
        Me.TlpYossi.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(178, 20)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "שנרצח על לא עוול בכפו"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(178, 20)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "בן 29 במותו"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYossi
        '
        Me.lblYossi.AutoSize = True
        Me.lblYossi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblYossi.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblYossi.Location = New System.Drawing.Point(3, 0)
        Me.lblYossi.Name = "lblYossi"
        Me.lblYossi.Size = New System.Drawing.Size(178, 20)
        Me.lblYossi.TabIndex = 0
        Me.lblYossi.Text = "לזכרו של עמית שגב"
        Me.lblYossi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpYossiPic
        '
        Me.TlpYossiPic.ColumnCount = 3
        Me.TlpYossiPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.64706!))
        Me.TlpYossiPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 82.35294!))
        Me.TlpYossiPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpYossiPic.Controls.Add(Me.BtnYossiHome, 2, 0)
        Me.TlpYossiPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpYossiPic.Location = New System.Drawing.Point(3, 63)
        Me.TlpYossiPic.Name = "TlpYossiPic"
        Me.TlpYossiPic.RowCount = 1
        Me.TlpYossiPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpYossiPic.Size = New System.Drawing.Size(178, 139)
        Me.TlpYossiPic.TabIndex = 3
        '
        'BtnYossiHome
        '
        Me.BtnYossiHome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnYossiHome.BackColor = System.Drawing.Color.SlateGray
        Me.BtnYossiHome.BackgroundImage = CType(resources.GetObject("BtnYossiHome.BackgroundImage"), System.Drawing.Image)
        Me.BtnYossiHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnYossiHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnYossiHome.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnYossiHome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnYossiHome.Location = New System.Drawing.Point(3, 66)
        Me.BtnYossiHome.Name = "BtnYossiHome"
        Me.BtnYossiHome.Size = New System.Drawing.Size(65, 70)
        Me.BtnYossiHome.TabIndex = 9
        Me.BtnYossiHome.Text = "בית"
        Me.BtnYossiHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnYossiHome.UseVisualStyleBackColor = False
        '
        'frmMemory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SkyBlue
        Me.ClientSize = New System.Drawing.Size(677, 480)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpYossi)
        Me.Controls.Add(Me.TlpBarasi)
        Me.Controls.Add(Me.TlpMeir)
        Me.Controls.Add(Me.TlpNomi)
        Me.Controls.Add(Me.tlpHaim)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMemory"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "לזכרו של"
        Me.tlpHaim.ResumeLayout(False)
        Me.TlpHaimUp.ResumeLayout(False)
        CType(Me.PicHaimSmall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpHaimSide.ResumeLayout(False)
        Me.PnlHaim.ResumeLayout(False)
        CType(Me.PicHaim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MPlayerHaim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpNomi.ResumeLayout(False)
        Me.TlpNomiTop.ResumeLayout(False)
        Me.TlpNomiInfo.ResumeLayout(False)
        Me.TlpNomiInfoLeft.ResumeLayout(False)
        Me.TlpNomiVidShow.ResumeLayout(False)
        Me.TlpWebNomi.ResumeLayout(False)
        Me.PnlNomiContent.ResumeLayout(False)
        CType(Me.MPlayerNomiVid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpPics.ResumeLayout(False)
        Me.TlpNomiPicsR.ResumeLayout(False)
        CType(Me.PicNomiR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNomiR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNomiR3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpNomiPicsL.ResumeLayout(False)
        CType(Me.PicNomiL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNomiL3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNomiL2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNomiM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpMeir.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TlpMeirPic.ResumeLayout(False)
        Me.TlpMeirTop.ResumeLayout(False)
        CType(Me.MplayerMeir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMeir, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpMeirInfo.ResumeLayout(False)
        Me.TlpBarasi.ResumeLayout(False)
        Me.TlpBarasi.PerformLayout()
        Me.TlpRevitalPic.ResumeLayout(False)
        CType(Me.PicRevital, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpBarasiClose.ResumeLayout(False)
        Me.TlpYossi.ResumeLayout(False)
        Me.TlpYossi.PerformLayout()
        Me.TlpYossiPic.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpHaim As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpHaimUp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PicHaimSmall As System.Windows.Forms.PictureBox
    Friend WithEvents lblHaim As System.Windows.Forms.Label
    Friend WithEvents TlpHaimSide As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHaimHome As System.Windows.Forms.Button
    Friend WithEvents BtnHaimWords As System.Windows.Forms.Button
    Friend WithEvents BtnHaimVideo2 As System.Windows.Forms.Button
    Friend WithEvents BtnHaimVideo1 As System.Windows.Forms.Button
    Friend WithEvents PnlHaim As System.Windows.Forms.Panel
    Friend WithEvents PicHaim As System.Windows.Forms.PictureBox
    Friend WithEvents MPlayerHaim As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents TlpNomi As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpNomiTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblNomi As System.Windows.Forms.Label
    Friend WithEvents BtnNomiHome As System.Windows.Forms.Button
    Friend WithEvents WebHaim As System.Windows.Forms.WebBrowser
    Friend WithEvents TlpNomiInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpNomiInfoLeft As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PnlNomiContent As System.Windows.Forms.Panel
    Friend WithEvents WebBrowserNomi As System.Windows.Forms.WebBrowser
    Friend WithEvents TlpPics As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnNomiVid1 As System.Windows.Forms.Button
    Friend WithEvents TlpNomiVidShow As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnNomiVid2 As System.Windows.Forms.Button
    Friend WithEvents BtnNomiVid3 As System.Windows.Forms.Button
    Friend WithEvents LblNomiVid As System.Windows.Forms.Label
    Friend WithEvents TlpWebNomi As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblNomiWeb As System.Windows.Forms.Label
    Friend WithEvents BtnWebNomi10 As System.Windows.Forms.Button
    Friend WithEvents BtnWebNomi9 As System.Windows.Forms.Button
    Friend WithEvents BtnWebNomi8 As System.Windows.Forms.Button
    Friend WithEvents BtnWebNomi7 As System.Windows.Forms.Button
    Friend WithEvents BtnWebNomi6 As System.Windows.Forms.Button
    Friend WithEvents BtnWebNomi5 As System.Windows.Forms.Button
    Friend WithEvents BtnWebNomi4 As System.Windows.Forms.Button
    Friend WithEvents BtnWebNomi3 As System.Windows.Forms.Button
    Friend WithEvents BtnWebNomi2 As System.Windows.Forms.Button
    Friend WithEvents BtnWebNomi1 As System.Windows.Forms.Button
    Friend WithEvents TlpNomiPicsR As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpNomiPicsL As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PicNomiM As System.Windows.Forms.PictureBox
    Friend WithEvents PicNomiR3 As System.Windows.Forms.PictureBox
    Friend WithEvents PicNomiR1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicNomiL1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicNomiL3 As System.Windows.Forms.PictureBox
    Friend WithEvents TmrNomi As System.Windows.Forms.Timer
    Friend WithEvents MPlayerNomiVid As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents BtnNomisPics As System.Windows.Forms.Button
    Friend WithEvents PicNomiL2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicNomiR2 As System.Windows.Forms.PictureBox
    Friend WithEvents TlpMeir As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TlpMeirPic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpMeirTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnMeirClose As System.Windows.Forms.Button
    Friend WithEvents PicMeir As System.Windows.Forms.PictureBox
    Friend WithEvents TlpMeirUnder As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpMeirInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMeir1 As System.Windows.Forms.Label
    Friend WithEvents lblMeirInfo As System.Windows.Forms.Label
    Friend WithEvents MplayerMeir As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents TmrMeir As System.Windows.Forms.Timer
    Friend WithEvents lblMierKiclot As System.Windows.Forms.Label
    Friend WithEvents TlpBarasi As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblinforevital2 As System.Windows.Forms.Label
    Friend WithEvents lblinforevital1 As System.Windows.Forms.Label
    Friend WithEvents TlpRevitalPic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PicRevital As System.Windows.Forms.PictureBox
    Friend WithEvents lblinforevital3 As System.Windows.Forms.Label
    Friend WithEvents tlpBarasiClose As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TlpYossi As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblYossi As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TlpYossiPic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnYossiHome As System.Windows.Forms.Button
End Class
