<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.ChkShowUsersPicInFam = New System.Windows.Forms.CheckBox()
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpShowDates = New System.Windows.Forms.TableLayoutPanel()
        Me.RbtnHebYear = New System.Windows.Forms.RadioButton()
        Me.RbtnHebStartEnd = New System.Windows.Forms.RadioButton()
        Me.RbtnHebFull = New System.Windows.Forms.RadioButton()
        Me.RbtnEngStartEnd = New System.Windows.Forms.RadioButton()
        Me.RbtnEngYear = New System.Windows.Forms.RadioButton()
        Me.lblShowDates = New System.Windows.Forms.Label()
        Me.RbtnEngFull = New System.Windows.Forms.RadioButton()
        Me.TlpControl = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnHome = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.TlpLoadFirstFam = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpChooseStartupFam = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnChooseStartupFam = New System.Windows.Forms.Button()
        Me.TlpStartFamLbl = New System.Windows.Forms.TableLayoutPanel()
        Me.lblFamName = New System.Windows.Forms.Label()
        Me.lblFamId = New System.Windows.Forms.Label()
        Me.TlpStartFam = New System.Windows.Forms.TableLayoutPanel()
        Me.LblChooseStartupFam = New System.Windows.Forms.Label()
        Me.LblStartFamName = New System.Windows.Forms.Label()
        Me.BtnDelStartFam = New System.Windows.Forms.Button()
        Me.lblRemoveStartFam = New System.Windows.Forms.Label()
        Me.TlpLang = New System.Windows.Forms.TableLayoutPanel()
        Me.RbtnEngRTL = New System.Windows.Forms.RadioButton()
        Me.lblLang = New System.Windows.Forms.Label()
        Me.RbtnEng = New System.Windows.Forms.RadioButton()
        Me.RbtnHeb = New System.Windows.Forms.RadioButton()
        Me.TlpSizeView = New System.Windows.Forms.TableLayoutPanel()
        Me.LblSizeView = New System.Windows.Forms.Label()
        Me.CmbView = New System.Windows.Forms.ComboBox()
        Me.TlpPassword = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.BtnShowPassword = New System.Windows.Forms.Button()
        Me.LblPasswordCache = New System.Windows.Forms.Label()
        Me.TlpFamilyPicSet = New System.Windows.Forms.TableLayoutPanel()
        Me.chkChangeUserPicTimer = New System.Windows.Forms.CheckBox()
        Me.TlpSetFamilyPicTiming = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSetFamilyPicTiming = New System.Windows.Forms.Label()
        Me.CmbPicTiming = New System.Windows.Forms.ComboBox()
        Me.LblPictures = New System.Windows.Forms.Label()
        Me.ChkShowUserBigPic = New System.Windows.Forms.CheckBox()
        Me.TlpShowHebrewDates = New System.Windows.Forms.TableLayoutPanel()
        Me.LblShowHebrewDates = New System.Windows.Forms.Label()
        Me.ChkShowHebrewDates = New System.Windows.Forms.CheckBox()
        Me.TlpMusic = New System.Windows.Forms.TableLayoutPanel()
        Me.LblMusicCaegory = New System.Windows.Forms.Label()
        Me.LblDefMusic = New System.Windows.Forms.Label()
        Me.CmbVolume = New System.Windows.Forms.ComboBox()
        Me.BtnDefMusic = New System.Windows.Forms.Button()
        Me.BtnMusicFolderShow = New System.Windows.Forms.Button()
        Me.ChkPlayMusic = New System.Windows.Forms.CheckBox()
        Me.LblVolume = New System.Windows.Forms.Label()
        Me.TlpSetColor = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnSetColor = New System.Windows.Forms.Button()
        Me.lblSetColor = New System.Windows.Forms.Label()
        Me.LblColorChoose = New System.Windows.Forms.Label()
        Me.BtnResetColor = New System.Windows.Forms.Button()
        Me.tmrMessage = New System.Windows.Forms.Timer(Me.components)
        Me.opnfiles = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.TlpTop.SuspendLayout()
        Me.TlpShowDates.SuspendLayout()
        Me.TlpControl.SuspendLayout()
        Me.TlpLoadFirstFam.SuspendLayout()
        Me.TlpChooseStartupFam.SuspendLayout()
        Me.TlpStartFamLbl.SuspendLayout()
        Me.TlpStartFam.SuspendLayout()
        Me.TlpLang.SuspendLayout()
        Me.TlpSizeView.SuspendLayout()
        Me.TlpPassword.SuspendLayout()
        Me.TlpFamilyPicSet.SuspendLayout()
        Me.TlpSetFamilyPicTiming.SuspendLayout()
        Me.TlpShowHebrewDates.SuspendLayout()
        Me.TlpMusic.SuspendLayout()
        Me.TlpSetColor.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChkShowUsersPicInFam
        '
        Me.ChkShowUsersPicInFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkShowUsersPicInFam.Location = New System.Drawing.Point(3, 53)
        Me.ChkShowUsersPicInFam.Name = "ChkShowUsersPicInFam"
        Me.ChkShowUsersPicInFam.Size = New System.Drawing.Size(380, 19)
        Me.ChkShowUsersPicInFam.TabIndex = 0
        Me.ChkShowUsersPicInFam.Text = "הצג גם תמונות של בני המשפחה בתמונות משפחה"
        Me.ChkShowUsersPicInFam.UseVisualStyleBackColor = True
        '
        'TlpTop
        '
        Me.TlpTop.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TlpTop.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.TlpShowDates, 0, 2)
        Me.TlpTop.Controls.Add(Me.TlpControl, 0, 0)
        Me.TlpTop.Controls.Add(Me.TlpLoadFirstFam, 0, 6)
        Me.TlpTop.Controls.Add(Me.TlpLang, 0, 3)
        Me.TlpTop.Controls.Add(Me.TlpSizeView, 0, 5)
        Me.TlpTop.Controls.Add(Me.TlpPassword, 0, 8)
        Me.TlpTop.Controls.Add(Me.TlpFamilyPicSet, 0, 7)
        Me.TlpTop.Controls.Add(Me.TlpShowHebrewDates, 0, 1)
        Me.TlpTop.Controls.Add(Me.TlpMusic, 0, 9)
        Me.TlpTop.Controls.Add(Me.TlpSetColor, 0, 4)
        Me.TlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTop.Location = New System.Drawing.Point(0, 0)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 10
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.990553!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 29.52175!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.412321!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.412321!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.412321!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.348554!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 21.64928!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.396379!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.856524!))
        Me.TlpTop.Size = New System.Drawing.Size(394, 689)
        Me.TlpTop.TabIndex = 2
        '
        'TlpShowDates
        '
        Me.TlpShowDates.ColumnCount = 1
        Me.TlpShowDates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpShowDates.Controls.Add(Me.RbtnHebYear, 0, 5)
        Me.TlpShowDates.Controls.Add(Me.RbtnHebStartEnd, 0, 6)
        Me.TlpShowDates.Controls.Add(Me.RbtnHebFull, 0, 4)
        Me.TlpShowDates.Controls.Add(Me.RbtnEngStartEnd, 0, 3)
        Me.TlpShowDates.Controls.Add(Me.RbtnEngYear, 0, 2)
        Me.TlpShowDates.Controls.Add(Me.lblShowDates, 0, 0)
        Me.TlpShowDates.Controls.Add(Me.RbtnEngFull, 0, 1)
        Me.TlpShowDates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpShowDates.Location = New System.Drawing.Point(4, 119)
        Me.TlpShowDates.Name = "TlpShowDates"
        Me.TlpShowDates.RowCount = 7
        Me.TlpShowDates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.16932!))
        Me.TlpShowDates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.47178!))
        Me.TlpShowDates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.47178!))
        Me.TlpShowDates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.47178!))
        Me.TlpShowDates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.47178!))
        Me.TlpShowDates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.47178!))
        Me.TlpShowDates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.47178!))
        Me.TlpShowDates.Size = New System.Drawing.Size(386, 174)
        Me.TlpShowDates.TabIndex = 0
        '
        'RbtnHebYear
        '
        Me.RbtnHebYear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RbtnHebYear.Location = New System.Drawing.Point(3, 125)
        Me.RbtnHebYear.Name = "RbtnHebYear"
        Me.RbtnHebYear.Size = New System.Drawing.Size(380, 19)
        Me.RbtnHebYear.TabIndex = 8
        Me.RbtnHebYear.TabStop = True
        Me.RbtnHebYear.Text = "עברי = שנת לידה בלבד = תשע""ד"
        Me.RbtnHebYear.UseVisualStyleBackColor = True
        '
        'RbtnHebStartEnd
        '
        Me.RbtnHebStartEnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RbtnHebStartEnd.Location = New System.Drawing.Point(3, 150)
        Me.RbtnHebStartEnd.Name = "RbtnHebStartEnd"
        Me.RbtnHebStartEnd.Size = New System.Drawing.Size(380, 21)
        Me.RbtnHebStartEnd.TabIndex = 7
        Me.RbtnHebStartEnd.TabStop = True
        Me.RbtnHebStartEnd.Text = "עברי = תאריך לידה עברי מלא ואם נפטר שנת לידה ושנת פטירה"
        Me.RbtnHebStartEnd.UseVisualStyleBackColor = True
        '
        'RbtnHebFull
        '
        Me.RbtnHebFull.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RbtnHebFull.Location = New System.Drawing.Point(3, 100)
        Me.RbtnHebFull.Name = "RbtnHebFull"
        Me.RbtnHebFull.Size = New System.Drawing.Size(380, 19)
        Me.RbtnHebFull.TabIndex = 6
        Me.RbtnHebFull.TabStop = True
        Me.RbtnHebFull.Text = "עברי = תאריך לידה עברי מלא = ח' באייר תשע""ד"
        Me.RbtnHebFull.UseVisualStyleBackColor = True
        '
        'RbtnEngStartEnd
        '
        Me.RbtnEngStartEnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RbtnEngStartEnd.Location = New System.Drawing.Point(3, 75)
        Me.RbtnEngStartEnd.Name = "RbtnEngStartEnd"
        Me.RbtnEngStartEnd.Size = New System.Drawing.Size(380, 19)
        Me.RbtnEngStartEnd.TabIndex = 5
        Me.RbtnEngStartEnd.TabStop = True
        Me.RbtnEngStartEnd.Text = "לועזי = תאריך לידה מלא, ואם נפטר שנת לידה ושנת פטירה"
        Me.RbtnEngStartEnd.UseVisualStyleBackColor = True
        '
        'RbtnEngYear
        '
        Me.RbtnEngYear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RbtnEngYear.Location = New System.Drawing.Point(3, 50)
        Me.RbtnEngYear.Name = "RbtnEngYear"
        Me.RbtnEngYear.Size = New System.Drawing.Size(380, 19)
        Me.RbtnEngYear.TabIndex = 4
        Me.RbtnEngYear.TabStop = True
        Me.RbtnEngYear.Text = "לועזי = שנת לידה בלבד = 2014"
        Me.RbtnEngYear.UseVisualStyleBackColor = True
        '
        'lblShowDates
        '
        Me.lblShowDates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblShowDates.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblShowDates.Location = New System.Drawing.Point(3, 0)
        Me.lblShowDates.Name = "lblShowDates"
        Me.lblShowDates.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblShowDates.Size = New System.Drawing.Size(380, 22)
        Me.lblShowDates.TabIndex = 2
        Me.lblShowDates.Text = "הצגת תאריכים בהצגת  המשפחה"
        Me.lblShowDates.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RbtnEngFull
        '
        Me.RbtnEngFull.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RbtnEngFull.Location = New System.Drawing.Point(3, 25)
        Me.RbtnEngFull.Name = "RbtnEngFull"
        Me.RbtnEngFull.Size = New System.Drawing.Size(380, 19)
        Me.RbtnEngFull.TabIndex = 3
        Me.RbtnEngFull.TabStop = True
        Me.RbtnEngFull.Text = "לועזי = תאריך לידה לועזי מלא = 07/05/2014"
        Me.RbtnEngFull.UseVisualStyleBackColor = True
        '
        'TlpControl
        '
        Me.TlpControl.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TlpControl.ColumnCount = 5
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpControl.Controls.Add(Me.BtnHome, 4, 0)
        Me.TlpControl.Controls.Add(Me.BtnSave, 2, 0)
        Me.TlpControl.Controls.Add(Me.lblMessage, 0, 0)
        Me.TlpControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpControl.Location = New System.Drawing.Point(4, 4)
        Me.TlpControl.Name = "TlpControl"
        Me.TlpControl.RowCount = 1
        Me.TlpControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpControl.Size = New System.Drawing.Size(386, 59)
        Me.TlpControl.TabIndex = 1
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
        Me.BtnHome.Size = New System.Drawing.Size(64, 53)
        Me.BtnHome.TabIndex = 7
        Me.BtnHome.Text = "Home"
        Me.BtnHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHome.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnSave.BackgroundImage = CType(resources.GetObject("BtnSave.BackgroundImage"), System.Drawing.Image)
        Me.BtnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSave.Location = New System.Drawing.Point(146, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(94, 53)
        Me.BtnSave.TabIndex = 8
        Me.BtnSave.Text = "שמור"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSave.UseVisualStyleBackColor = False
        Me.BtnSave.Visible = False
        '
        'lblMessage
        '
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(319, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(64, 59)
        Me.lblMessage.TabIndex = 9
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpLoadFirstFam
        '
        Me.TlpLoadFirstFam.ColumnCount = 1
        Me.TlpLoadFirstFam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpLoadFirstFam.Controls.Add(Me.TlpChooseStartupFam, 0, 1)
        Me.TlpLoadFirstFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpLoadFirstFam.Location = New System.Drawing.Point(4, 402)
        Me.TlpLoadFirstFam.Name = "TlpLoadFirstFam"
        Me.TlpLoadFirstFam.RowCount = 2
        Me.TlpLoadFirstFam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TlpLoadFirstFam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 95.0!))
        Me.TlpLoadFirstFam.Size = New System.Drawing.Size(386, 51)
        Me.TlpLoadFirstFam.TabIndex = 4
        '
        'TlpChooseStartupFam
        '
        Me.TlpChooseStartupFam.ColumnCount = 3
        Me.TlpChooseStartupFam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 81.99181!))
        Me.TlpChooseStartupFam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.9982!))
        Me.TlpChooseStartupFam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.009996001!))
        Me.TlpChooseStartupFam.Controls.Add(Me.BtnChooseStartupFam, 1, 0)
        Me.TlpChooseStartupFam.Controls.Add(Me.TlpStartFamLbl, 2, 0)
        Me.TlpChooseStartupFam.Controls.Add(Me.TlpStartFam, 0, 0)
        Me.TlpChooseStartupFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpChooseStartupFam.Location = New System.Drawing.Point(3, 5)
        Me.TlpChooseStartupFam.Name = "TlpChooseStartupFam"
        Me.TlpChooseStartupFam.RowCount = 1
        Me.TlpChooseStartupFam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpChooseStartupFam.Size = New System.Drawing.Size(380, 43)
        Me.TlpChooseStartupFam.TabIndex = 0
        '
        'BtnChooseStartupFam
        '
        Me.BtnChooseStartupFam.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnChooseStartupFam.BackgroundImage = CType(resources.GetObject("BtnChooseStartupFam.BackgroundImage"), System.Drawing.Image)
        Me.BtnChooseStartupFam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnChooseStartupFam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnChooseStartupFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnChooseStartupFam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnChooseStartupFam.Location = New System.Drawing.Point(4, 3)
        Me.BtnChooseStartupFam.Name = "BtnChooseStartupFam"
        Me.BtnChooseStartupFam.Size = New System.Drawing.Size(62, 37)
        Me.BtnChooseStartupFam.TabIndex = 2
        Me.BtnChooseStartupFam.Text = "חפש"
        Me.BtnChooseStartupFam.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnChooseStartupFam.UseVisualStyleBackColor = False
        '
        'TlpStartFamLbl
        '
        Me.TlpStartFamLbl.ColumnCount = 1
        Me.TlpStartFamLbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpStartFamLbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpStartFamLbl.Controls.Add(Me.lblFamName, 0, 1)
        Me.TlpStartFamLbl.Controls.Add(Me.lblFamId, 0, 0)
        Me.TlpStartFamLbl.Location = New System.Drawing.Point(3, 3)
        Me.TlpStartFamLbl.Name = "TlpStartFamLbl"
        Me.TlpStartFamLbl.RowCount = 2
        Me.TlpStartFamLbl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpStartFamLbl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpStartFamLbl.Size = New System.Drawing.Size(1, 29)
        Me.TlpStartFamLbl.TabIndex = 3
        '
        'lblFamName
        '
        Me.lblFamName.AutoSize = True
        Me.lblFamName.Location = New System.Drawing.Point(4, 14)
        Me.lblFamName.Name = "lblFamName"
        Me.lblFamName.Size = New System.Drawing.Size(0, 13)
        Me.lblFamName.TabIndex = 0
        Me.lblFamName.Visible = False
        '
        'lblFamId
        '
        Me.lblFamId.AutoSize = True
        Me.lblFamId.Location = New System.Drawing.Point(3, 0)
        Me.lblFamId.Name = "lblFamId"
        Me.lblFamId.Size = New System.Drawing.Size(1, 13)
        Me.lblFamId.TabIndex = 1
        Me.lblFamId.Text = "0"
        Me.lblFamId.Visible = False
        '
        'TlpStartFam
        '
        Me.TlpStartFam.ColumnCount = 2
        Me.TlpStartFam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 87.0!))
        Me.TlpStartFam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TlpStartFam.Controls.Add(Me.LblChooseStartupFam, 0, 0)
        Me.TlpStartFam.Controls.Add(Me.LblStartFamName, 0, 1)
        Me.TlpStartFam.Controls.Add(Me.BtnDelStartFam, 1, 1)
        Me.TlpStartFam.Controls.Add(Me.lblRemoveStartFam, 1, 0)
        Me.TlpStartFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpStartFam.Location = New System.Drawing.Point(72, 3)
        Me.TlpStartFam.Name = "TlpStartFam"
        Me.TlpStartFam.RowCount = 2
        Me.TlpStartFam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpStartFam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpStartFam.Size = New System.Drawing.Size(305, 37)
        Me.TlpStartFam.TabIndex = 4
        '
        'LblChooseStartupFam
        '
        Me.LblChooseStartupFam.AutoSize = True
        Me.LblChooseStartupFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblChooseStartupFam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblChooseStartupFam.Location = New System.Drawing.Point(43, 0)
        Me.LblChooseStartupFam.Name = "LblChooseStartupFam"
        Me.LblChooseStartupFam.Size = New System.Drawing.Size(259, 14)
        Me.LblChooseStartupFam.TabIndex = 2
        Me.LblChooseStartupFam.Text = "קבע משפחה שתוצג ראשונה בכל הפעלה"
        Me.LblChooseStartupFam.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblStartFamName
        '
        Me.LblStartFamName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblStartFamName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblStartFamName.ForeColor = System.Drawing.Color.Blue
        Me.LblStartFamName.Location = New System.Drawing.Point(43, 14)
        Me.LblStartFamName.Name = "LblStartFamName"
        Me.LblStartFamName.Size = New System.Drawing.Size(259, 23)
        Me.LblStartFamName.TabIndex = 3
        Me.LblStartFamName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnDelStartFam
        '
        Me.BtnDelStartFam.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnDelStartFam.BackgroundImage = CType(resources.GetObject("BtnDelStartFam.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelStartFam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnDelStartFam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDelStartFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnDelStartFam.Location = New System.Drawing.Point(3, 17)
        Me.BtnDelStartFam.Name = "BtnDelStartFam"
        Me.BtnDelStartFam.Size = New System.Drawing.Size(34, 17)
        Me.BtnDelStartFam.TabIndex = 4
        Me.BtnDelStartFam.UseVisualStyleBackColor = False
        Me.BtnDelStartFam.Visible = False
        '
        'lblRemoveStartFam
        '
        Me.lblRemoveStartFam.AutoSize = True
        Me.lblRemoveStartFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRemoveStartFam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblRemoveStartFam.Location = New System.Drawing.Point(3, 0)
        Me.lblRemoveStartFam.Name = "lblRemoveStartFam"
        Me.lblRemoveStartFam.Size = New System.Drawing.Size(34, 14)
        Me.lblRemoveStartFam.TabIndex = 5
        Me.lblRemoveStartFam.Text = "הסר"
        Me.lblRemoveStartFam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRemoveStartFam.Visible = False
        '
        'TlpLang
        '
        Me.TlpLang.ColumnCount = 4
        Me.TlpLang.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpLang.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpLang.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpLang.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpLang.Controls.Add(Me.RbtnEngRTL, 0, 0)
        Me.TlpLang.Controls.Add(Me.lblLang, 0, 0)
        Me.TlpLang.Controls.Add(Me.RbtnEng, 1, 0)
        Me.TlpLang.Controls.Add(Me.RbtnHeb, 3, 0)
        Me.TlpLang.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpLang.Location = New System.Drawing.Point(4, 300)
        Me.TlpLang.Name = "TlpLang"
        Me.TlpLang.RowCount = 1
        Me.TlpLang.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpLang.Size = New System.Drawing.Size(386, 27)
        Me.TlpLang.TabIndex = 5
        '
        'RbtnEngRTL
        '
        Me.RbtnEngRTL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RbtnEngRTL.Location = New System.Drawing.Point(158, 3)
        Me.RbtnEngRTL.Name = "RbtnEngRTL"
        Me.RbtnEngRTL.Size = New System.Drawing.Size(71, 21)
        Me.RbtnEngRTL.TabIndex = 3
        Me.RbtnEngRTL.TabStop = True
        Me.RbtnEngRTL.Text = "Eng-RTL"
        Me.RbtnEngRTL.UseVisualStyleBackColor = True
        '
        'lblLang
        '
        Me.lblLang.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLang.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLang.Location = New System.Drawing.Point(235, 0)
        Me.lblLang.Name = "lblLang"
        Me.lblLang.Size = New System.Drawing.Size(148, 27)
        Me.lblLang.TabIndex = 0
        Me.lblLang.Text = "קבע את השפה"
        Me.lblLang.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RbtnEng
        '
        Me.RbtnEng.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RbtnEng.Location = New System.Drawing.Point(81, 3)
        Me.RbtnEng.Name = "RbtnEng"
        Me.RbtnEng.Size = New System.Drawing.Size(71, 21)
        Me.RbtnEng.TabIndex = 1
        Me.RbtnEng.TabStop = True
        Me.RbtnEng.Text = "English"
        Me.RbtnEng.UseVisualStyleBackColor = True
        '
        'RbtnHeb
        '
        Me.RbtnHeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RbtnHeb.Location = New System.Drawing.Point(3, 3)
        Me.RbtnHeb.Name = "RbtnHeb"
        Me.RbtnHeb.Size = New System.Drawing.Size(72, 21)
        Me.RbtnHeb.TabIndex = 2
        Me.RbtnHeb.TabStop = True
        Me.RbtnHeb.Text = "עברית"
        Me.RbtnHeb.UseVisualStyleBackColor = True
        '
        'TlpSizeView
        '
        Me.TlpSizeView.ColumnCount = 2
        Me.TlpSizeView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TlpSizeView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpSizeView.Controls.Add(Me.LblSizeView, 0, 0)
        Me.TlpSizeView.Controls.Add(Me.CmbView, 1, 0)
        Me.TlpSizeView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSizeView.Location = New System.Drawing.Point(4, 368)
        Me.TlpSizeView.Name = "TlpSizeView"
        Me.TlpSizeView.RowCount = 1
        Me.TlpSizeView.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSizeView.Size = New System.Drawing.Size(386, 27)
        Me.TlpSizeView.TabIndex = 6
        '
        'LblSizeView
        '
        Me.LblSizeView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblSizeView.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblSizeView.Location = New System.Drawing.Point(81, 0)
        Me.LblSizeView.Name = "LblSizeView"
        Me.LblSizeView.Size = New System.Drawing.Size(302, 27)
        Me.LblSizeView.TabIndex = 0
        Me.LblSizeView.Text = "קבע את גודל המסך שיופעל בכל התחלה"
        Me.LblSizeView.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbView
        '
        Me.CmbView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbView.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbView.FormattingEnabled = True
        Me.CmbView.Location = New System.Drawing.Point(3, 3)
        Me.CmbView.Name = "CmbView"
        Me.CmbView.Size = New System.Drawing.Size(72, 24)
        Me.CmbView.TabIndex = 1
        '
        'TlpPassword
        '
        Me.TlpPassword.ColumnCount = 4
        Me.TlpPassword.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.62673!))
        Me.TlpPassword.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.77542!))
        Me.TlpPassword.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.210139!))
        Me.TlpPassword.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.38771!))
        Me.TlpPassword.Controls.Add(Me.lblPassword, 0, 0)
        Me.TlpPassword.Controls.Add(Me.txtPassword, 1, 0)
        Me.TlpPassword.Controls.Add(Me.BtnShowPassword, 3, 0)
        Me.TlpPassword.Controls.Add(Me.LblPasswordCache, 2, 0)
        Me.TlpPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPassword.Location = New System.Drawing.Point(4, 593)
        Me.TlpPassword.Name = "TlpPassword"
        Me.TlpPassword.RowCount = 2
        Me.TlpPassword.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 95.0!))
        Me.TlpPassword.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TlpPassword.Size = New System.Drawing.Size(386, 33)
        Me.TlpPassword.TabIndex = 7
        '
        'lblPassword
        '
        Me.lblPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPassword.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(283, 0)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(100, 31)
        Me.lblPassword.TabIndex = 0
        Me.lblPassword.Text = "החלף סיסמא"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPassword
        '
        Me.txtPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(103, 5)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(174, 23)
        Me.txtPassword.TabIndex = 1
        '
        'BtnShowPassword
        '
        Me.BtnShowPassword.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnShowPassword.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnShowPassword.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnShowPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnShowPassword.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnShowPassword.Location = New System.Drawing.Point(3, 3)
        Me.BtnShowPassword.Name = "BtnShowPassword"
        Me.BtnShowPassword.Size = New System.Drawing.Size(86, 25)
        Me.BtnShowPassword.TabIndex = 2
        Me.BtnShowPassword.Text = "הצג סיסמא"
        Me.BtnShowPassword.UseVisualStyleBackColor = False
        '
        'LblPasswordCache
        '
        Me.LblPasswordCache.AutoSize = True
        Me.LblPasswordCache.Location = New System.Drawing.Point(97, 0)
        Me.LblPasswordCache.Name = "LblPasswordCache"
        Me.LblPasswordCache.Size = New System.Drawing.Size(0, 13)
        Me.LblPasswordCache.TabIndex = 3
        Me.LblPasswordCache.Visible = False
        '
        'TlpFamilyPicSet
        '
        Me.TlpFamilyPicSet.ColumnCount = 1
        Me.TlpFamilyPicSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpFamilyPicSet.Controls.Add(Me.chkChangeUserPicTimer, 0, 4)
        Me.TlpFamilyPicSet.Controls.Add(Me.ChkShowUsersPicInFam, 0, 2)
        Me.TlpFamilyPicSet.Controls.Add(Me.TlpSetFamilyPicTiming, 0, 1)
        Me.TlpFamilyPicSet.Controls.Add(Me.LblPictures, 0, 0)
        Me.TlpFamilyPicSet.Controls.Add(Me.ChkShowUserBigPic, 0, 3)
        Me.TlpFamilyPicSet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpFamilyPicSet.Location = New System.Drawing.Point(4, 460)
        Me.TlpFamilyPicSet.Name = "TlpFamilyPicSet"
        Me.TlpFamilyPicSet.RowCount = 5
        Me.TlpFamilyPicSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.TlpFamilyPicSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 24.0!))
        Me.TlpFamilyPicSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpFamilyPicSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpFamilyPicSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpFamilyPicSet.Size = New System.Drawing.Size(386, 126)
        Me.TlpFamilyPicSet.TabIndex = 3
        '
        'chkChangeUserPicTimer
        '
        Me.chkChangeUserPicTimer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkChangeUserPicTimer.Location = New System.Drawing.Point(3, 103)
        Me.chkChangeUserPicTimer.Name = "chkChangeUserPicTimer"
        Me.chkChangeUserPicTimer.Size = New System.Drawing.Size(380, 20)
        Me.chkChangeUserPicTimer.TabIndex = 6
        Me.chkChangeUserPicTimer.Text = "תזמן החלפת תמונות בני המשפחה"
        Me.chkChangeUserPicTimer.UseVisualStyleBackColor = True
        '
        'TlpSetFamilyPicTiming
        '
        Me.TlpSetFamilyPicTiming.ColumnCount = 3
        Me.TlpSetFamilyPicTiming.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TlpSetFamilyPicTiming.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpSetFamilyPicTiming.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpSetFamilyPicTiming.Controls.Add(Me.lblSetFamilyPicTiming, 0, 0)
        Me.TlpSetFamilyPicTiming.Controls.Add(Me.CmbPicTiming, 1, 0)
        Me.TlpSetFamilyPicTiming.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSetFamilyPicTiming.Location = New System.Drawing.Point(3, 23)
        Me.TlpSetFamilyPicTiming.Name = "TlpSetFamilyPicTiming"
        Me.TlpSetFamilyPicTiming.RowCount = 1
        Me.TlpSetFamilyPicTiming.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSetFamilyPicTiming.Size = New System.Drawing.Size(380, 24)
        Me.TlpSetFamilyPicTiming.TabIndex = 3
        '
        'lblSetFamilyPicTiming
        '
        Me.lblSetFamilyPicTiming.Location = New System.Drawing.Point(117, 0)
        Me.lblSetFamilyPicTiming.Name = "lblSetFamilyPicTiming"
        Me.lblSetFamilyPicTiming.Size = New System.Drawing.Size(260, 22)
        Me.lblSetFamilyPicTiming.TabIndex = 0
        Me.lblSetFamilyPicTiming.Text = "קבע כל כמה שניות להחליף בין תמונות המשפחה"
        Me.lblSetFamilyPicTiming.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbPicTiming
        '
        Me.CmbPicTiming.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbPicTiming.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbPicTiming.FormattingEnabled = True
        Me.CmbPicTiming.Location = New System.Drawing.Point(60, 3)
        Me.CmbPicTiming.Name = "CmbPicTiming"
        Me.CmbPicTiming.Size = New System.Drawing.Size(51, 21)
        Me.CmbPicTiming.TabIndex = 2
        '
        'LblPictures
        '
        Me.LblPictures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPictures.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPictures.Location = New System.Drawing.Point(3, 0)
        Me.LblPictures.Name = "LblPictures"
        Me.LblPictures.Size = New System.Drawing.Size(380, 20)
        Me.LblPictures.TabIndex = 4
        Me.LblPictures.Text = "הגדרת הצגת תמונות"
        Me.LblPictures.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkShowUserBigPic
        '
        Me.ChkShowUserBigPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkShowUserBigPic.Location = New System.Drawing.Point(3, 78)
        Me.ChkShowUserBigPic.Name = "ChkShowUserBigPic"
        Me.ChkShowUserBigPic.Size = New System.Drawing.Size(380, 19)
        Me.ChkShowUserBigPic.TabIndex = 5
        Me.ChkShowUserBigPic.Text = "הצג תמונה גדולה בריחוף על בן משפחה"
        Me.ChkShowUserBigPic.UseVisualStyleBackColor = True
        '
        'TlpShowHebrewDates
        '
        Me.TlpShowHebrewDates.ColumnCount = 1
        Me.TlpShowHebrewDates.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpShowHebrewDates.Controls.Add(Me.LblShowHebrewDates, 0, 0)
        Me.TlpShowHebrewDates.Controls.Add(Me.ChkShowHebrewDates, 0, 1)
        Me.TlpShowHebrewDates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpShowHebrewDates.Location = New System.Drawing.Point(4, 70)
        Me.TlpShowHebrewDates.Name = "TlpShowHebrewDates"
        Me.TlpShowHebrewDates.RowCount = 2
        Me.TlpShowHebrewDates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TlpShowHebrewDates.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TlpShowHebrewDates.Size = New System.Drawing.Size(386, 42)
        Me.TlpShowHebrewDates.TabIndex = 8
        '
        'LblShowHebrewDates
        '
        Me.LblShowHebrewDates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblShowHebrewDates.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblShowHebrewDates.Location = New System.Drawing.Point(3, 0)
        Me.LblShowHebrewDates.Name = "LblShowHebrewDates"
        Me.LblShowHebrewDates.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblShowHebrewDates.Size = New System.Drawing.Size(380, 18)
        Me.LblShowHebrewDates.TabIndex = 3
        Me.LblShowHebrewDates.Text = "הצגת תאריכים עבריים"
        Me.LblShowHebrewDates.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkShowHebrewDates
        '
        Me.ChkShowHebrewDates.AutoSize = True
        Me.ChkShowHebrewDates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkShowHebrewDates.Location = New System.Drawing.Point(3, 21)
        Me.ChkShowHebrewDates.Name = "ChkShowHebrewDates"
        Me.ChkShowHebrewDates.Size = New System.Drawing.Size(380, 18)
        Me.ChkShowHebrewDates.TabIndex = 4
        Me.ChkShowHebrewDates.Text = "הצג תאריכים עבריים"
        Me.ChkShowHebrewDates.UseVisualStyleBackColor = True
        '
        'TlpMusic
        '
        Me.TlpMusic.ColumnCount = 4
        Me.TlpMusic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpMusic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TlpMusic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpMusic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TlpMusic.Controls.Add(Me.LblMusicCaegory, 0, 0)
        Me.TlpMusic.Controls.Add(Me.LblDefMusic, 2, 1)
        Me.TlpMusic.Controls.Add(Me.CmbVolume, 3, 0)
        Me.TlpMusic.Controls.Add(Me.BtnDefMusic, 3, 1)
        Me.TlpMusic.Controls.Add(Me.BtnMusicFolderShow, 1, 1)
        Me.TlpMusic.Controls.Add(Me.ChkPlayMusic, 0, 1)
        Me.TlpMusic.Controls.Add(Me.LblVolume, 2, 0)
        Me.TlpMusic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpMusic.Location = New System.Drawing.Point(4, 633)
        Me.TlpMusic.Name = "TlpMusic"
        Me.TlpMusic.RowCount = 2
        Me.TlpMusic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpMusic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpMusic.Size = New System.Drawing.Size(386, 52)
        Me.TlpMusic.TabIndex = 9
        '
        'LblMusicCaegory
        '
        Me.LblMusicCaegory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMusicCaegory.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblMusicCaegory.Location = New System.Drawing.Point(196, 0)
        Me.LblMusicCaegory.Name = "LblMusicCaegory"
        Me.LblMusicCaegory.Size = New System.Drawing.Size(187, 26)
        Me.LblMusicCaegory.TabIndex = 11
        Me.LblMusicCaegory.Text = "הגדרת מוסיקת רקע"
        Me.LblMusicCaegory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDefMusic
        '
        Me.LblDefMusic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDefMusic.Location = New System.Drawing.Point(70, 26)
        Me.LblDefMusic.Name = "LblDefMusic"
        Me.LblDefMusic.Size = New System.Drawing.Size(90, 26)
        Me.LblDefMusic.TabIndex = 10
        Me.LblDefMusic.Text = "טרם הוגדר"
        Me.LblDefMusic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblDefMusic.Visible = False
        '
        'CmbVolume
        '
        Me.CmbVolume.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbVolume.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbVolume.FormattingEnabled = True
        Me.CmbVolume.Location = New System.Drawing.Point(3, 3)
        Me.CmbVolume.Name = "CmbVolume"
        Me.CmbVolume.Size = New System.Drawing.Size(61, 24)
        Me.CmbVolume.TabIndex = 12
        Me.CmbVolume.Text = "9"
        '
        'BtnDefMusic
        '
        Me.BtnDefMusic.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnDefMusic.BackgroundImage = CType(resources.GetObject("BtnDefMusic.BackgroundImage"), System.Drawing.Image)
        Me.BtnDefMusic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnDefMusic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDefMusic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnDefMusic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnDefMusic.Location = New System.Drawing.Point(3, 29)
        Me.BtnDefMusic.Name = "BtnDefMusic"
        Me.BtnDefMusic.Size = New System.Drawing.Size(61, 20)
        Me.BtnDefMusic.TabIndex = 8
        Me.BtnDefMusic.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnDefMusic.UseVisualStyleBackColor = False
        Me.BtnDefMusic.Visible = False
        '
        'BtnMusicFolderShow
        '
        Me.BtnMusicFolderShow.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnMusicFolderShow.BackgroundImage = CType(resources.GetObject("BtnMusicFolderShow.BackgroundImage"), System.Drawing.Image)
        Me.BtnMusicFolderShow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnMusicFolderShow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMusicFolderShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMusicFolderShow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnMusicFolderShow.Location = New System.Drawing.Point(166, 29)
        Me.BtnMusicFolderShow.Name = "BtnMusicFolderShow"
        Me.BtnMusicFolderShow.Size = New System.Drawing.Size(24, 20)
        Me.BtnMusicFolderShow.TabIndex = 9
        Me.BtnMusicFolderShow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnMusicFolderShow.UseVisualStyleBackColor = False
        '
        'ChkPlayMusic
        '
        Me.ChkPlayMusic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkPlayMusic.Location = New System.Drawing.Point(196, 29)
        Me.ChkPlayMusic.Name = "ChkPlayMusic"
        Me.ChkPlayMusic.Size = New System.Drawing.Size(187, 20)
        Me.ChkPlayMusic.TabIndex = 7
        Me.ChkPlayMusic.Text = "נגן מוסיקה בהפעלת התוכנה"
        Me.ChkPlayMusic.UseVisualStyleBackColor = True
        '
        'LblVolume
        '
        Me.LblVolume.AutoSize = True
        Me.LblVolume.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVolume.Location = New System.Drawing.Point(70, 0)
        Me.LblVolume.Name = "LblVolume"
        Me.LblVolume.Size = New System.Drawing.Size(90, 26)
        Me.LblVolume.TabIndex = 14
        Me.LblVolume.Text = "עוצמה"
        Me.LblVolume.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TlpSetColor
        '
        Me.TlpSetColor.ColumnCount = 4
        Me.TlpSetColor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpSetColor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpSetColor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpSetColor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpSetColor.Controls.Add(Me.BtnSetColor, 0, 0)
        Me.TlpSetColor.Controls.Add(Me.lblSetColor, 0, 0)
        Me.TlpSetColor.Controls.Add(Me.LblColorChoose, 2, 0)
        Me.TlpSetColor.Controls.Add(Me.BtnResetColor, 3, 0)
        Me.TlpSetColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSetColor.Location = New System.Drawing.Point(4, 334)
        Me.TlpSetColor.Name = "TlpSetColor"
        Me.TlpSetColor.RowCount = 1
        Me.TlpSetColor.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSetColor.Size = New System.Drawing.Size(386, 27)
        Me.TlpSetColor.TabIndex = 10
        '
        'BtnSetColor
        '
        Me.BtnSetColor.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnSetColor.BackgroundImage = CType(resources.GetObject("BtnSetColor.BackgroundImage"), System.Drawing.Image)
        Me.BtnSetColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSetColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSetColor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSetColor.Location = New System.Drawing.Point(185, 3)
        Me.BtnSetColor.Name = "BtnSetColor"
        Me.BtnSetColor.Size = New System.Drawing.Size(44, 20)
        Me.BtnSetColor.TabIndex = 3
        Me.BtnSetColor.UseVisualStyleBackColor = False
        '
        'lblSetColor
        '
        Me.lblSetColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSetColor.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSetColor.Location = New System.Drawing.Point(235, 0)
        Me.lblSetColor.Name = "lblSetColor"
        Me.lblSetColor.Size = New System.Drawing.Size(148, 27)
        Me.lblSetColor.TabIndex = 1
        Me.lblSetColor.Text = "קבע צבע רקע"
        Me.lblSetColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblColorChoose
        '
        Me.LblColorChoose.AutoSize = True
        Me.LblColorChoose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorChoose.Location = New System.Drawing.Point(81, 0)
        Me.LblColorChoose.Name = "LblColorChoose"
        Me.LblColorChoose.Size = New System.Drawing.Size(71, 27)
        Me.LblColorChoose.TabIndex = 4
        '
        'BtnResetColor
        '
        Me.BtnResetColor.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnResetColor.BackgroundImage = CType(resources.GetObject("BtnResetColor.BackgroundImage"), System.Drawing.Image)
        Me.BtnResetColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnResetColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnResetColor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnResetColor.Location = New System.Drawing.Point(33, 3)
        Me.BtnResetColor.Name = "BtnResetColor"
        Me.BtnResetColor.Size = New System.Drawing.Size(42, 20)
        Me.BtnResetColor.TabIndex = 5
        Me.BtnResetColor.UseVisualStyleBackColor = False
        '
        'opnfiles
        '
        Me.opnfiles.Multiselect = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(394, 689)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "הגדרות"
        Me.TlpTop.ResumeLayout(False)
        Me.TlpShowDates.ResumeLayout(False)
        Me.TlpControl.ResumeLayout(False)
        Me.TlpLoadFirstFam.ResumeLayout(False)
        Me.TlpChooseStartupFam.ResumeLayout(False)
        Me.TlpStartFamLbl.ResumeLayout(False)
        Me.TlpStartFamLbl.PerformLayout()
        Me.TlpStartFam.ResumeLayout(False)
        Me.TlpStartFam.PerformLayout()
        Me.TlpLang.ResumeLayout(False)
        Me.TlpSizeView.ResumeLayout(False)
        Me.TlpPassword.ResumeLayout(False)
        Me.TlpPassword.PerformLayout()
        Me.TlpFamilyPicSet.ResumeLayout(False)
        Me.TlpSetFamilyPicTiming.ResumeLayout(False)
        Me.TlpShowHebrewDates.ResumeLayout(False)
        Me.TlpShowHebrewDates.PerformLayout()
        Me.TlpMusic.ResumeLayout(False)
        Me.TlpMusic.PerformLayout()
        Me.TlpSetColor.ResumeLayout(False)
        Me.TlpSetColor.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChkShowUsersPicInFam As System.Windows.Forms.CheckBox
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpShowDates As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RbtnEngYear As System.Windows.Forms.RadioButton
    Friend WithEvents lblShowDates As System.Windows.Forms.Label
    Friend WithEvents RbtnEngFull As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnHebStartEnd As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnHebFull As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnEngStartEnd As System.Windows.Forms.RadioButton
    Friend WithEvents TlpControl As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TlpFamilyPicSet As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpSetFamilyPicTiming As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSetFamilyPicTiming As System.Windows.Forms.Label
    Friend WithEvents TlpLoadFirstFam As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpChooseStartupFam As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnChooseStartupFam As System.Windows.Forms.Button
    Friend WithEvents TlpLang As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblLang As System.Windows.Forms.Label
    Friend WithEvents RbtnEng As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnHeb As System.Windows.Forms.RadioButton
    Friend WithEvents TlpSizeView As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblSizeView As System.Windows.Forms.Label
    Friend WithEvents CmbView As System.Windows.Forms.ComboBox
    Friend WithEvents TlpPassword As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents LblPictures As System.Windows.Forms.Label
    Friend WithEvents RbtnHebYear As System.Windows.Forms.RadioButton
    Friend WithEvents BtnShowPassword As System.Windows.Forms.Button
    Friend WithEvents TlpShowHebrewDates As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblShowHebrewDates As System.Windows.Forms.Label
    Friend WithEvents ChkShowHebrewDates As System.Windows.Forms.CheckBox
    Friend WithEvents LblPasswordCache As System.Windows.Forms.Label
    Friend WithEvents TlpStartFamLbl As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFamName As System.Windows.Forms.Label
    Friend WithEvents lblFamId As System.Windows.Forms.Label
    Friend WithEvents TlpStartFam As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblChooseStartupFam As System.Windows.Forms.Label
    Friend WithEvents LblStartFamName As System.Windows.Forms.Label
    Friend WithEvents BtnDelStartFam As System.Windows.Forms.Button
    Friend WithEvents CmbPicTiming As System.Windows.Forms.ComboBox
    Friend WithEvents ChkShowUserBigPic As System.Windows.Forms.CheckBox
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents tmrMessage As System.Windows.Forms.Timer
    Friend WithEvents chkChangeUserPicTimer As System.Windows.Forms.CheckBox
    Friend WithEvents TlpMusic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnDefMusic As System.Windows.Forms.Button
    Friend WithEvents ChkPlayMusic As System.Windows.Forms.CheckBox
    Friend WithEvents BtnMusicFolderShow As System.Windows.Forms.Button
    Friend WithEvents LblDefMusic As System.Windows.Forms.Label
    Friend WithEvents LblMusicCaegory As System.Windows.Forms.Label
    Friend WithEvents opnfiles As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CmbVolume As System.Windows.Forms.ComboBox
    Friend WithEvents lblRemoveStartFam As System.Windows.Forms.Label
    Friend WithEvents RbtnEngRTL As System.Windows.Forms.RadioButton
    Friend WithEvents TlpSetColor As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnSetColor As System.Windows.Forms.Button
    Friend WithEvents lblSetColor As System.Windows.Forms.Label
    Friend WithEvents LblColorChoose As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents BtnResetColor As System.Windows.Forms.Button
    Friend WithEvents LblVolume As System.Windows.Forms.Label
End Class
