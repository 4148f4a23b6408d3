<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeploy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeploy))
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpCredit = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCredit = New System.Windows.Forms.Label()
        Me.txtDeployUser = New System.Windows.Forms.TextBox()
        Me.txtUserCredit = New System.Windows.Forms.TextBox()
        Me.txtUserCredit2 = New System.Windows.Forms.TextBox()
        Me.TlpPic = New System.Windows.Forms.TableLayoutPanel()
        Me.lblStartPic = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnChooseStartupFam = New System.Windows.Forms.Button()
        Me.lblPicStart = New System.Windows.Forms.Label()
        Me.TlpWellcome = New System.Windows.Forms.TableLayoutPanel()
        Me.txtWellcome2 = New System.Windows.Forms.TextBox()
        Me.LblWellcome = New System.Windows.Forms.Label()
        Me.txtWellcome1 = New System.Windows.Forms.TextBox()
        Me.TlpUpper = New System.Windows.Forms.TableLayoutPanel()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnHome = New System.Windows.Forms.Button()
        Me.BtnSaveOrEdit = New System.Windows.Forms.Button()
        Me.TlpUserPassword = New System.Windows.Forms.TableLayoutPanel()
        Me.ChkPasswordMust = New System.Windows.Forms.CheckBox()
        Me.lblUserPassword = New System.Windows.Forms.Label()
        Me.BtnUserPasswordShow = New System.Windows.Forms.Button()
        Me.txtUserPassword = New System.Windows.Forms.TextBox()
        Me.TlpExplain = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnStart = New System.Windows.Forms.Button()
        Me.BtnFiles = New System.Windows.Forms.Button()
        Me.lblDeployText3 = New System.Windows.Forms.Label()
        Me.lblDeployText0 = New System.Windows.Forms.Label()
        Me.lblDeployText1 = New System.Windows.Forms.Label()
        Me.lblDeployText2 = New System.Windows.Forms.Label()
        Me.BtnInfFile = New System.Windows.Forms.Button()
        Me.TmrMessage = New System.Windows.Forms.Timer(Me.components)
        Me.OpnFiles = New System.Windows.Forms.OpenFileDialog()
        Me.TlpTop.SuspendLayout()
        Me.TlpCredit.SuspendLayout()
        Me.TlpPic.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpWellcome.SuspendLayout()
        Me.TlpUpper.SuspendLayout()
        Me.TlpUserPassword.SuspendLayout()
        Me.TlpExplain.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlpTop
        '
        Me.TlpTop.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.TlpCredit, 0, 4)
        Me.TlpTop.Controls.Add(Me.TlpPic, 0, 3)
        Me.TlpTop.Controls.Add(Me.TlpWellcome, 0, 2)
        Me.TlpTop.Controls.Add(Me.TlpUpper, 0, 0)
        Me.TlpTop.Controls.Add(Me.TlpUserPassword, 0, 5)
        Me.TlpTop.Controls.Add(Me.TlpExplain, 0, 1)
        Me.TlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTop.Location = New System.Drawing.Point(0, 0)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 6
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpTop.Size = New System.Drawing.Size(304, 547)
        Me.TlpTop.TabIndex = 0
        '
        'TlpCredit
        '
        Me.TlpCredit.ColumnCount = 1
        Me.TlpCredit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCredit.Controls.Add(Me.lblCredit, 0, 0)
        Me.TlpCredit.Controls.Add(Me.txtDeployUser, 0, 1)
        Me.TlpCredit.Controls.Add(Me.txtUserCredit, 0, 2)
        Me.TlpCredit.Controls.Add(Me.txtUserCredit2, 0, 3)
        Me.TlpCredit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpCredit.Location = New System.Drawing.Point(3, 358)
        Me.TlpCredit.Name = "TlpCredit"
        Me.TlpCredit.RowCount = 4
        Me.TlpCredit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.25316!))
        Me.TlpCredit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.58228!))
        Me.TlpCredit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.58228!))
        Me.TlpCredit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.58228!))
        Me.TlpCredit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpCredit.Size = New System.Drawing.Size(298, 113)
        Me.TlpCredit.TabIndex = 4
        '
        'lblCredit
        '
        Me.lblCredit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCredit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCredit.Location = New System.Drawing.Point(3, 0)
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Size = New System.Drawing.Size(292, 22)
        Me.lblCredit.TabIndex = 1
        Me.lblCredit.Text = "נוסח קרידיט למקים האילן ופרטי התקשרות"
        Me.lblCredit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtDeployUser
        '
        Me.txtDeployUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDeployUser.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtDeployUser.Location = New System.Drawing.Point(3, 25)
        Me.txtDeployUser.Name = "txtDeployUser"
        Me.txtDeployUser.Size = New System.Drawing.Size(292, 26)
        Me.txtDeployUser.TabIndex = 2
        '
        'txtUserCredit
        '
        Me.txtUserCredit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUserCredit.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtUserCredit.Location = New System.Drawing.Point(3, 55)
        Me.txtUserCredit.Name = "txtUserCredit"
        Me.txtUserCredit.Size = New System.Drawing.Size(292, 26)
        Me.txtUserCredit.TabIndex = 3
        '
        'txtUserCredit2
        '
        Me.txtUserCredit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUserCredit2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtUserCredit2.Location = New System.Drawing.Point(3, 85)
        Me.txtUserCredit2.Name = "txtUserCredit2"
        Me.txtUserCredit2.Size = New System.Drawing.Size(292, 26)
        Me.txtUserCredit2.TabIndex = 4
        '
        'TlpPic
        '
        Me.TlpPic.ColumnCount = 2
        Me.TlpPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpPic.Controls.Add(Me.lblStartPic, 0, 0)
        Me.TlpPic.Controls.Add(Me.PictureBox1, 1, 1)
        Me.TlpPic.Controls.Add(Me.BtnChooseStartupFam, 0, 1)
        Me.TlpPic.Controls.Add(Me.lblPicStart, 1, 0)
        Me.TlpPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPic.Location = New System.Drawing.Point(3, 263)
        Me.TlpPic.Name = "TlpPic"
        Me.TlpPic.RowCount = 2
        Me.TlpPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.TlpPic.Size = New System.Drawing.Size(298, 89)
        Me.TlpPic.TabIndex = 3
        '
        'lblStartPic
        '
        Me.lblStartPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStartPic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartPic.Location = New System.Drawing.Point(123, 0)
        Me.lblStartPic.Name = "lblStartPic"
        Me.lblStartPic.Size = New System.Drawing.Size(172, 22)
        Me.lblStartPic.TabIndex = 1
        Me.lblStartPic.Text = "תמונת מסך פתיחה "
        Me.lblStartPic.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(3, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(114, 61)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'BtnChooseStartupFam
        '
        Me.BtnChooseStartupFam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnChooseStartupFam.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnChooseStartupFam.BackgroundImage = CType(resources.GetObject("BtnChooseStartupFam.BackgroundImage"), System.Drawing.Image)
        Me.BtnChooseStartupFam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnChooseStartupFam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnChooseStartupFam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnChooseStartupFam.Location = New System.Drawing.Point(123, 31)
        Me.BtnChooseStartupFam.Name = "BtnChooseStartupFam"
        Me.BtnChooseStartupFam.Size = New System.Drawing.Size(70, 55)
        Me.BtnChooseStartupFam.TabIndex = 3
        Me.BtnChooseStartupFam.Text = "חפש"
        Me.BtnChooseStartupFam.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnChooseStartupFam.UseVisualStyleBackColor = False
        '
        'lblPicStart
        '
        Me.lblPicStart.Location = New System.Drawing.Point(31, 0)
        Me.lblPicStart.Name = "lblPicStart"
        Me.lblPicStart.Size = New System.Drawing.Size(86, 18)
        Me.lblPicStart.TabIndex = 4
        Me.lblPicStart.Visible = False
        '
        'TlpWellcome
        '
        Me.TlpWellcome.ColumnCount = 1
        Me.TlpWellcome.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpWellcome.Controls.Add(Me.txtWellcome2, 0, 2)
        Me.TlpWellcome.Controls.Add(Me.LblWellcome, 0, 0)
        Me.TlpWellcome.Controls.Add(Me.txtWellcome1, 0, 1)
        Me.TlpWellcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpWellcome.Location = New System.Drawing.Point(3, 168)
        Me.TlpWellcome.Name = "TlpWellcome"
        Me.TlpWellcome.RowCount = 3
        Me.TlpWellcome.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 24.0!))
        Me.TlpWellcome.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 38.0!))
        Me.TlpWellcome.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 38.0!))
        Me.TlpWellcome.Size = New System.Drawing.Size(298, 89)
        Me.TlpWellcome.TabIndex = 2
        '
        'txtWellcome2
        '
        Me.txtWellcome2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtWellcome2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtWellcome2.Location = New System.Drawing.Point(3, 57)
        Me.txtWellcome2.Name = "txtWellcome2"
        Me.txtWellcome2.Size = New System.Drawing.Size(292, 26)
        Me.txtWellcome2.TabIndex = 2
        '
        'LblWellcome
        '
        Me.LblWellcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblWellcome.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWellcome.Location = New System.Drawing.Point(3, 0)
        Me.LblWellcome.Name = "LblWellcome"
        Me.LblWellcome.Size = New System.Drawing.Size(292, 21)
        Me.LblWellcome.TabIndex = 0
        Me.LblWellcome.Text = "נוסח של כותרת עליונה"
        Me.LblWellcome.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtWellcome1
        '
        Me.txtWellcome1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtWellcome1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtWellcome1.Location = New System.Drawing.Point(3, 24)
        Me.txtWellcome1.Name = "txtWellcome1"
        Me.txtWellcome1.Size = New System.Drawing.Size(292, 26)
        Me.txtWellcome1.TabIndex = 1
        '
        'TlpUpper
        '
        Me.TlpUpper.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TlpUpper.ColumnCount = 3
        Me.TlpUpper.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpUpper.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.00001!))
        Me.TlpUpper.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TlpUpper.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpUpper.Controls.Add(Me.lblMessage, 1, 0)
        Me.TlpUpper.Controls.Add(Me.BtnHome, 2, 0)
        Me.TlpUpper.Controls.Add(Me.BtnSaveOrEdit, 0, 0)
        Me.TlpUpper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpUpper.Location = New System.Drawing.Point(3, 3)
        Me.TlpUpper.Name = "TlpUpper"
        Me.TlpUpper.RowCount = 1
        Me.TlpUpper.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpUpper.Size = New System.Drawing.Size(298, 64)
        Me.TlpUpper.TabIndex = 1
        '
        'lblMessage
        '
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(84, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(103, 64)
        Me.lblMessage.TabIndex = 9
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.BtnHome.Size = New System.Drawing.Size(75, 58)
        Me.BtnHome.TabIndex = 6
        Me.BtnHome.Text = "Home"
        Me.BtnHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHome.UseVisualStyleBackColor = False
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
        Me.BtnSaveOrEdit.Location = New System.Drawing.Point(193, 3)
        Me.BtnSaveOrEdit.Name = "BtnSaveOrEdit"
        Me.BtnSaveOrEdit.Size = New System.Drawing.Size(102, 58)
        Me.BtnSaveOrEdit.TabIndex = 8
        Me.BtnSaveOrEdit.Text = "עדכון"
        Me.BtnSaveOrEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSaveOrEdit.UseVisualStyleBackColor = False
        Me.BtnSaveOrEdit.Visible = False
        '
        'TlpUserPassword
        '
        Me.TlpUserPassword.ColumnCount = 2
        Me.TlpUserPassword.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TlpUserPassword.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.TlpUserPassword.Controls.Add(Me.ChkPasswordMust, 0, 0)
        Me.TlpUserPassword.Controls.Add(Me.lblUserPassword, 1, 0)
        Me.TlpUserPassword.Controls.Add(Me.BtnUserPasswordShow, 0, 1)
        Me.TlpUserPassword.Controls.Add(Me.txtUserPassword, 1, 1)
        Me.TlpUserPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpUserPassword.Location = New System.Drawing.Point(3, 477)
        Me.TlpUserPassword.Name = "TlpUserPassword"
        Me.TlpUserPassword.RowCount = 2
        Me.TlpUserPassword.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpUserPassword.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpUserPassword.Size = New System.Drawing.Size(298, 67)
        Me.TlpUserPassword.TabIndex = 5
        '
        'ChkPasswordMust
        '
        Me.ChkPasswordMust.AutoSize = True
        Me.ChkPasswordMust.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkPasswordMust.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkPasswordMust.Location = New System.Drawing.Point(197, 3)
        Me.ChkPasswordMust.Name = "ChkPasswordMust"
        Me.ChkPasswordMust.Size = New System.Drawing.Size(98, 27)
        Me.ChkPasswordMust.TabIndex = 6
        Me.ChkPasswordMust.Text = "חייב סיסמא"
        Me.ChkPasswordMust.UseVisualStyleBackColor = True
        '
        'lblUserPassword
        '
        Me.lblUserPassword.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserPassword.Location = New System.Drawing.Point(17, 0)
        Me.lblUserPassword.Name = "lblUserPassword"
        Me.lblUserPassword.Size = New System.Drawing.Size(174, 27)
        Me.lblUserPassword.TabIndex = 2
        Me.lblUserPassword.Text = "קבע סיסמת כניסה להפצה"
        Me.lblUserPassword.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'BtnUserPasswordShow
        '
        Me.BtnUserPasswordShow.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnUserPasswordShow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnUserPasswordShow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnUserPasswordShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnUserPasswordShow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnUserPasswordShow.Location = New System.Drawing.Point(197, 36)
        Me.BtnUserPasswordShow.Name = "BtnUserPasswordShow"
        Me.BtnUserPasswordShow.Size = New System.Drawing.Size(98, 28)
        Me.BtnUserPasswordShow.TabIndex = 4
        Me.BtnUserPasswordShow.Text = "הצג סיסמא"
        Me.BtnUserPasswordShow.UseVisualStyleBackColor = False
        '
        'txtUserPassword
        '
        Me.txtUserPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserPassword.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtUserPassword.Location = New System.Drawing.Point(3, 41)
        Me.txtUserPassword.Name = "txtUserPassword"
        Me.txtUserPassword.Size = New System.Drawing.Size(188, 23)
        Me.txtUserPassword.TabIndex = 5
        '
        'TlpExplain
        '
        Me.TlpExplain.ColumnCount = 2
        Me.TlpExplain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TlpExplain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpExplain.Controls.Add(Me.BtnStart, 1, 2)
        Me.TlpExplain.Controls.Add(Me.BtnFiles, 1, 3)
        Me.TlpExplain.Controls.Add(Me.lblDeployText3, 0, 3)
        Me.TlpExplain.Controls.Add(Me.lblDeployText0, 0, 0)
        Me.TlpExplain.Controls.Add(Me.lblDeployText1, 0, 1)
        Me.TlpExplain.Controls.Add(Me.lblDeployText2, 0, 2)
        Me.TlpExplain.Controls.Add(Me.BtnInfFile, 1, 1)
        Me.TlpExplain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpExplain.Location = New System.Drawing.Point(3, 73)
        Me.TlpExplain.Name = "TlpExplain"
        Me.TlpExplain.RowCount = 4
        Me.TlpExplain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.00062!))
        Me.TlpExplain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.00063!))
        Me.TlpExplain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.00063!))
        Me.TlpExplain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 24.99813!))
        Me.TlpExplain.Size = New System.Drawing.Size(298, 89)
        Me.TlpExplain.TabIndex = 6
        '
        'BtnStart
        '
        Me.BtnStart.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnStart.Location = New System.Drawing.Point(3, 47)
        Me.BtnStart.Name = "BtnStart"
        Me.BtnStart.Size = New System.Drawing.Size(24, 16)
        Me.BtnStart.TabIndex = 7
        Me.BtnStart.UseVisualStyleBackColor = False
        '
        'BtnFiles
        '
        Me.BtnFiles.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnFiles.BackgroundImage = CType(resources.GetObject("BtnFiles.BackgroundImage"), System.Drawing.Image)
        Me.BtnFiles.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnFiles.Location = New System.Drawing.Point(3, 69)
        Me.BtnFiles.Name = "BtnFiles"
        Me.BtnFiles.Size = New System.Drawing.Size(24, 17)
        Me.BtnFiles.TabIndex = 6
        Me.BtnFiles.UseVisualStyleBackColor = False
        '
        'lblDeployText3
        '
        Me.lblDeployText3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeployText3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeployText3.Location = New System.Drawing.Point(33, 66)
        Me.lblDeployText3.Name = "lblDeployText3"
        Me.lblDeployText3.Size = New System.Drawing.Size(262, 23)
        Me.lblDeployText3.TabIndex = 4
        Me.lblDeployText3.Text = "לחץ להצגת ספריית FBFiles"
        Me.lblDeployText3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDeployText0
        '
        Me.lblDeployText0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeployText0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeployText0.Location = New System.Drawing.Point(33, 0)
        Me.lblDeployText0.Name = "lblDeployText0"
        Me.lblDeployText0.Size = New System.Drawing.Size(262, 22)
        Me.lblDeployText0.TabIndex = 1
        Me.lblDeployText0.Text = "יש להעתיק או לצרוב את הקבצים הבאים"
        Me.lblDeployText0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDeployText1
        '
        Me.lblDeployText1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeployText1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeployText1.Location = New System.Drawing.Point(33, 22)
        Me.lblDeployText1.Name = "lblDeployText1"
        Me.lblDeployText1.Size = New System.Drawing.Size(262, 22)
        Me.lblDeployText1.TabIndex = 2
        Me.lblDeployText1.Text = "לחץ להצגת הקובץ AUTORUN.INF"
        Me.lblDeployText1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDeployText2
        '
        Me.lblDeployText2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeployText2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeployText2.Location = New System.Drawing.Point(33, 44)
        Me.lblDeployText2.Name = "lblDeployText2"
        Me.lblDeployText2.Size = New System.Drawing.Size(262, 22)
        Me.lblDeployText2.TabIndex = 3
        Me.lblDeployText2.Text = "לחץ להצגת הקובץ FamilyBookStart.exe"
        Me.lblDeployText2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnInfFile
        '
        Me.BtnInfFile.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnInfFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnInfFile.Location = New System.Drawing.Point(3, 25)
        Me.BtnInfFile.Name = "BtnInfFile"
        Me.BtnInfFile.Size = New System.Drawing.Size(24, 16)
        Me.BtnInfFile.TabIndex = 5
        Me.BtnInfFile.UseVisualStyleBackColor = False
        '
        'TmrMessage
        '
        Me.TmrMessage.Interval = 1000
        '
        'OpnFiles
        '
        Me.OpnFiles.FileName = "OpenFiles"
        Me.OpnFiles.Multiselect = True
        '
        'frmDeploy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(304, 547)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDeploy"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmDeploy"
        Me.TlpTop.ResumeLayout(False)
        Me.TlpCredit.ResumeLayout(False)
        Me.TlpCredit.PerformLayout()
        Me.TlpPic.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpWellcome.ResumeLayout(False)
        Me.TlpWellcome.PerformLayout()
        Me.TlpUpper.ResumeLayout(False)
        Me.TlpUserPassword.ResumeLayout(False)
        Me.TlpUserPassword.PerformLayout()
        Me.TlpExplain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpUpper As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents BtnSaveOrEdit As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents TlpWellcome As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtWellcome2 As System.Windows.Forms.TextBox
    Friend WithEvents LblWellcome As System.Windows.Forms.Label
    Friend WithEvents txtWellcome1 As System.Windows.Forms.TextBox
    Friend WithEvents TlpPic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblStartPic As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnChooseStartupFam As System.Windows.Forms.Button
    Friend WithEvents lblPicStart As System.Windows.Forms.Label
    Friend WithEvents TlpCredit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblCredit As System.Windows.Forms.Label
    Friend WithEvents txtDeployUser As System.Windows.Forms.TextBox
    Friend WithEvents txtUserCredit As System.Windows.Forms.TextBox
    Friend WithEvents txtUserCredit2 As System.Windows.Forms.TextBox
    Friend WithEvents TlpUserPassword As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblUserPassword As System.Windows.Forms.Label
    Friend WithEvents BtnUserPasswordShow As System.Windows.Forms.Button
    Friend WithEvents txtUserPassword As System.Windows.Forms.TextBox
    Friend WithEvents TmrMessage As System.Windows.Forms.Timer
    Friend WithEvents TlpExplain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblDeployText0 As System.Windows.Forms.Label
    Friend WithEvents lblDeployText1 As System.Windows.Forms.Label
    Friend WithEvents lblDeployText2 As System.Windows.Forms.Label
    Friend WithEvents OpnFiles As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblDeployText3 As System.Windows.Forms.Label
    Friend WithEvents BtnStart As System.Windows.Forms.Button
    Friend WithEvents BtnFiles As System.Windows.Forms.Button
    Friend WithEvents BtnInfFile As System.Windows.Forms.Button
    Friend WithEvents ChkPasswordMust As System.Windows.Forms.CheckBox
End Class
