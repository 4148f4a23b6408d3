<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddPics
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddPics))
        Me.BtnSavePictures = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnHome = New System.Windows.Forms.Button
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel
        Me.TlpCmd = New System.Windows.Forms.TableLayoutPanel
        Me.BtnCategories = New System.Windows.Forms.Button
        Me.TlpDown = New System.Windows.Forms.TableLayoutPanel
        Me.CmbCategory3 = New System.Windows.Forms.ComboBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.lblCategory3 = New System.Windows.Forms.Label
        Me.CmbCategory2 = New System.Windows.Forms.ComboBox
        Me.txtDescribe = New System.Windows.Forms.TextBox
        Me.lblCategory2 = New System.Windows.Forms.Label
        Me.lblCategory1 = New System.Windows.Forms.Label
        Me.lblPicTitle = New System.Windows.Forms.Label
        Me.CmbCategory1 = New System.Windows.Forms.ComboBox
        Me.lblPicDescribe = New System.Windows.Forms.Label
        Me.lblPicDate = New System.Windows.Forms.Label
        Me.txtPicHebDate = New System.Windows.Forms.TextBox
        Me.lblPicHebDate = New System.Windows.Forms.Label
        Me.TlpDate = New System.Windows.Forms.TableLayoutPanel
        Me.lblAge = New System.Windows.Forms.Label
        Me.txtPicDate = New System.Windows.Forms.MaskedTextBox
        Me.txtPicAge = New System.Windows.Forms.TextBox
        Me.TlpInfo = New System.Windows.Forms.TableLayoutPanel
        Me.ChkSaveToPic = New System.Windows.Forms.CheckBox
        Me.PnlInfo = New System.Windows.Forms.Panel
        Me.lblInfo = New System.Windows.Forms.Label
        Me.TlpCopyBackup = New System.Windows.Forms.TableLayoutPanel
        Me.ChkPicCopyBackup = New System.Windows.Forms.CheckBox
        Me.BtnBackupFolder = New System.Windows.Forms.Button
        Me.TlpFileName = New System.Windows.Forms.TableLayoutPanel
        Me.lblSameInfo = New System.Windows.Forms.Label
        Me.lblFileName = New System.Windows.Forms.Label
        Me.TlpFileNameAdd = New System.Windows.Forms.TableLayoutPanel
        Me.TxtFileName = New System.Windows.Forms.TextBox
        Me.BtnCleanText = New System.Windows.Forms.Button
        Me.tmrCmbChange = New System.Windows.Forms.Timer(Me.components)
        Me.TlpTop.SuspendLayout()
        Me.TlpCmd.SuspendLayout()
        Me.TlpDown.SuspendLayout()
        Me.TlpDate.SuspendLayout()
        Me.TlpInfo.SuspendLayout()
        Me.PnlInfo.SuspendLayout()
        Me.TlpCopyBackup.SuspendLayout()
        Me.TlpFileName.SuspendLayout()
        Me.TlpFileNameAdd.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSavePictures
        '
        Me.BtnSavePictures.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnSavePictures.BackgroundImage = CType(resources.GetObject("BtnSavePictures.BackgroundImage"), System.Drawing.Image)
        Me.BtnSavePictures.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnSavePictures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSavePictures.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSavePictures.Location = New System.Drawing.Point(114, 3)
        Me.BtnSavePictures.Name = "BtnSavePictures"
        Me.BtnSavePictures.Size = New System.Drawing.Size(114, 78)
        Me.BtnSavePictures.TabIndex = 0
        Me.BtnSavePictures.Text = "שמור תמונות"
        Me.BtnSavePictures.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSavePictures.UseVisualStyleBackColor = False
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnCancel.BackgroundImage = CType(resources.GetObject("BtnCancel.BackgroundImage"), System.Drawing.Image)
        Me.BtnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnCancel.Location = New System.Drawing.Point(3, 21)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(64, 60)
        Me.BtnCancel.TabIndex = 1
        Me.BtnCancel.Text = "ביטול"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnHome
        '
        Me.BtnHome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHome.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnHome.BackgroundImage = CType(resources.GetObject("BtnHome.BackgroundImage"), System.Drawing.Image)
        Me.BtnHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHome.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnHome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHome.Location = New System.Drawing.Point(275, 21)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Size = New System.Drawing.Size(64, 60)
        Me.BtnHome.TabIndex = 6
        Me.BtnHome.Text = "Home"
        Me.BtnHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHome.UseVisualStyleBackColor = False
        Me.BtnHome.Visible = False
        '
        'TlpTop
        '
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.TlpCmd, 0, 1)
        Me.TlpTop.Controls.Add(Me.TlpDown, 0, 4)
        Me.TlpTop.Controls.Add(Me.TlpInfo, 0, 2)
        Me.TlpTop.Controls.Add(Me.TlpCopyBackup, 0, 0)
        Me.TlpTop.Controls.Add(Me.TlpFileName, 0, 3)
        Me.TlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTop.Location = New System.Drawing.Point(0, 0)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 5
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpTop.Size = New System.Drawing.Size(348, 557)
        Me.TlpTop.TabIndex = 7
        '
        'TlpCmd
        '
        Me.TlpCmd.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TlpCmd.ColumnCount = 5
        Me.TlpCmd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpCmd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpCmd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TlpCmd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpCmd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpCmd.Controls.Add(Me.BtnHome, 0, 0)
        Me.TlpCmd.Controls.Add(Me.BtnSavePictures, 2, 0)
        Me.TlpCmd.Controls.Add(Me.BtnCancel, 4, 0)
        Me.TlpCmd.Controls.Add(Me.BtnCategories, 1, 0)
        Me.TlpCmd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpCmd.Location = New System.Drawing.Point(3, 43)
        Me.TlpCmd.Name = "TlpCmd"
        Me.TlpCmd.RowCount = 1
        Me.TlpCmd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCmd.Size = New System.Drawing.Size(342, 84)
        Me.TlpCmd.TabIndex = 0
        '
        'BtnCategories
        '
        Me.BtnCategories.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnCategories.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnCategories.BackgroundImage = CType(resources.GetObject("BtnCategories.BackgroundImage"), System.Drawing.Image)
        Me.BtnCategories.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCategories.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCategories.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnCategories.Location = New System.Drawing.Point(234, 21)
        Me.BtnCategories.Name = "BtnCategories"
        Me.BtnCategories.Size = New System.Drawing.Size(35, 60)
        Me.BtnCategories.TabIndex = 15
        Me.BtnCategories.Text = "נושאים"
        Me.BtnCategories.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCategories.UseVisualStyleBackColor = False
        Me.BtnCategories.Visible = False
        '
        'TlpDown
        '
        Me.TlpDown.ColumnCount = 2
        Me.TlpDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.TlpDown.Controls.Add(Me.CmbCategory3, 1, 6)
        Me.TlpDown.Controls.Add(Me.txtTitle, 1, 0)
        Me.TlpDown.Controls.Add(Me.lblCategory3, 0, 6)
        Me.TlpDown.Controls.Add(Me.CmbCategory2, 1, 5)
        Me.TlpDown.Controls.Add(Me.txtDescribe, 1, 1)
        Me.TlpDown.Controls.Add(Me.lblCategory2, 0, 5)
        Me.TlpDown.Controls.Add(Me.lblCategory1, 0, 4)
        Me.TlpDown.Controls.Add(Me.lblPicTitle, 0, 0)
        Me.TlpDown.Controls.Add(Me.CmbCategory1, 1, 4)
        Me.TlpDown.Controls.Add(Me.lblPicDescribe, 0, 1)
        Me.TlpDown.Controls.Add(Me.lblPicDate, 0, 2)
        Me.TlpDown.Controls.Add(Me.txtPicHebDate, 1, 3)
        Me.TlpDown.Controls.Add(Me.lblPicHebDate, 0, 3)
        Me.TlpDown.Controls.Add(Me.TlpDate, 1, 2)
        Me.TlpDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDown.Location = New System.Drawing.Point(3, 346)
        Me.TlpDown.Name = "TlpDown"
        Me.TlpDown.RowCount = 7
        Me.TlpDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpDown.Size = New System.Drawing.Size(342, 208)
        Me.TlpDown.TabIndex = 1
        '
        'CmbCategory3
        '
        Me.CmbCategory3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbCategory3.FormattingEnabled = True
        Me.CmbCategory3.Location = New System.Drawing.Point(39, 177)
        Me.CmbCategory3.Name = "CmbCategory3"
        Me.CmbCategory3.Size = New System.Drawing.Size(215, 22)
        Me.CmbCategory3.TabIndex = 17
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(38, 6)
        Me.txtTitle.MaxLength = 254
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(216, 20)
        Me.txtTitle.TabIndex = 2
        '
        'lblCategory3
        '
        Me.lblCategory3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblCategory3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCategory3.Location = New System.Drawing.Point(271, 190)
        Me.lblCategory3.Name = "lblCategory3"
        Me.lblCategory3.Size = New System.Drawing.Size(58, 18)
        Me.lblCategory3.TabIndex = 8
        Me.lblCategory3.Text = "נושא 3"
        '
        'CmbCategory2
        '
        Me.CmbCategory2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbCategory2.FormattingEnabled = True
        Me.CmbCategory2.Location = New System.Drawing.Point(39, 148)
        Me.CmbCategory2.Name = "CmbCategory2"
        Me.CmbCategory2.Size = New System.Drawing.Size(215, 22)
        Me.CmbCategory2.TabIndex = 10
        '
        'txtDescribe
        '
        Me.txtDescribe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDescribe.Location = New System.Drawing.Point(38, 35)
        Me.txtDescribe.MaxLength = 254
        Me.txtDescribe.Name = "txtDescribe"
        Me.txtDescribe.Size = New System.Drawing.Size(216, 20)
        Me.txtDescribe.TabIndex = 4
        '
        'lblCategory2
        '
        Me.lblCategory2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblCategory2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCategory2.Location = New System.Drawing.Point(271, 156)
        Me.lblCategory2.Name = "lblCategory2"
        Me.lblCategory2.Size = New System.Drawing.Size(58, 18)
        Me.lblCategory2.TabIndex = 7
        Me.lblCategory2.Text = "נושא 2"
        '
        'lblCategory1
        '
        Me.lblCategory1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblCategory1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCategory1.Location = New System.Drawing.Point(271, 127)
        Me.lblCategory1.Name = "lblCategory1"
        Me.lblCategory1.Size = New System.Drawing.Size(58, 18)
        Me.lblCategory1.TabIndex = 6
        Me.lblCategory1.Text = "נושא 1"
        '
        'lblPicTitle
        '
        Me.lblPicTitle.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblPicTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPicTitle.Location = New System.Drawing.Point(266, 11)
        Me.lblPicTitle.Name = "lblPicTitle"
        Me.lblPicTitle.Size = New System.Drawing.Size(68, 18)
        Me.lblPicTitle.TabIndex = 3
        Me.lblPicTitle.Text = "כותרת"
        '
        'CmbCategory1
        '
        Me.CmbCategory1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CmbCategory1.FormattingEnabled = True
        Me.CmbCategory1.Location = New System.Drawing.Point(39, 119)
        Me.CmbCategory1.Name = "CmbCategory1"
        Me.CmbCategory1.Size = New System.Drawing.Size(215, 22)
        Me.CmbCategory1.TabIndex = 9
        '
        'lblPicDescribe
        '
        Me.lblPicDescribe.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblPicDescribe.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPicDescribe.Location = New System.Drawing.Point(266, 40)
        Me.lblPicDescribe.Name = "lblPicDescribe"
        Me.lblPicDescribe.Size = New System.Drawing.Size(68, 18)
        Me.lblPicDescribe.TabIndex = 5
        Me.lblPicDescribe.Text = "תיאור"
        '
        'lblPicDate
        '
        Me.lblPicDate.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblPicDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPicDate.Location = New System.Drawing.Point(266, 69)
        Me.lblPicDate.Name = "lblPicDate"
        Me.lblPicDate.Size = New System.Drawing.Size(68, 18)
        Me.lblPicDate.TabIndex = 9
        Me.lblPicDate.Text = "תאריך"
        '
        'txtPicHebDate
        '
        Me.txtPicHebDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPicHebDate.Location = New System.Drawing.Point(38, 93)
        Me.txtPicHebDate.MaxLength = 254
        Me.txtPicHebDate.Name = "txtPicHebDate"
        Me.txtPicHebDate.Size = New System.Drawing.Size(216, 20)
        Me.txtPicHebDate.TabIndex = 11
        '
        'lblPicHebDate
        '
        Me.lblPicHebDate.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblPicHebDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPicHebDate.Location = New System.Drawing.Point(266, 98)
        Me.lblPicHebDate.Name = "lblPicHebDate"
        Me.lblPicHebDate.Size = New System.Drawing.Size(68, 18)
        Me.lblPicHebDate.TabIndex = 12
        Me.lblPicHebDate.Text = "תקופה"
        '
        'TlpDate
        '
        Me.TlpDate.ColumnCount = 3
        Me.TlpDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpDate.Controls.Add(Me.lblAge, 1, 0)
        Me.TlpDate.Controls.Add(Me.txtPicDate, 0, 0)
        Me.TlpDate.Controls.Add(Me.txtPicAge, 2, 0)
        Me.TlpDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDate.Location = New System.Drawing.Point(3, 61)
        Me.TlpDate.Name = "TlpDate"
        Me.TlpDate.RowCount = 1
        Me.TlpDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpDate.Size = New System.Drawing.Size(251, 23)
        Me.TlpDate.TabIndex = 16
        '
        'lblAge
        '
        Me.lblAge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAge.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblAge.Location = New System.Drawing.Point(88, 5)
        Me.lblAge.Name = "lblAge"
        Me.lblAge.Size = New System.Drawing.Size(34, 18)
        Me.lblAge.TabIndex = 10
        Me.lblAge.Text = "גיל"
        '
        'txtPicDate
        '
        Me.txtPicDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPicDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtPicDate.Location = New System.Drawing.Point(171, 3)
        Me.txtPicDate.Mask = "00/00/0000"
        Me.txtPicDate.Name = "txtPicDate"
        Me.txtPicDate.Size = New System.Drawing.Size(77, 23)
        Me.txtPicDate.TabIndex = 11
        Me.txtPicDate.ValidatingType = GetType(Date)
        '
        'txtPicAge
        '
        Me.txtPicAge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPicAge.Location = New System.Drawing.Point(36, 3)
        Me.txtPicAge.MaxLength = 3
        Me.txtPicAge.Name = "txtPicAge"
        Me.txtPicAge.Size = New System.Drawing.Size(46, 20)
        Me.txtPicAge.TabIndex = 12
        '
        'TlpInfo
        '
        Me.TlpInfo.ColumnCount = 1
        Me.TlpInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpInfo.Controls.Add(Me.ChkSaveToPic, 0, 1)
        Me.TlpInfo.Controls.Add(Me.PnlInfo, 0, 0)
        Me.TlpInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpInfo.Location = New System.Drawing.Point(3, 133)
        Me.TlpInfo.Name = "TlpInfo"
        Me.TlpInfo.RowCount = 2
        Me.TlpInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TlpInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpInfo.Size = New System.Drawing.Size(342, 79)
        Me.TlpInfo.TabIndex = 2
        '
        'ChkSaveToPic
        '
        Me.ChkSaveToPic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.ChkSaveToPic.Checked = True
        Me.ChkSaveToPic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSaveToPic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkSaveToPic.Location = New System.Drawing.Point(26, 58)
        Me.ChkSaveToPic.Name = "ChkSaveToPic"
        Me.ChkSaveToPic.Size = New System.Drawing.Size(290, 18)
        Me.ChkSaveToPic.TabIndex = 0
        Me.ChkSaveToPic.Text = "שמור קישור של התמונות גם למשפחה"
        Me.ChkSaveToPic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkSaveToPic.UseVisualStyleBackColor = True
        Me.ChkSaveToPic.Visible = False
        '
        'PnlInfo
        '
        Me.PnlInfo.Controls.Add(Me.lblInfo)
        Me.PnlInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlInfo.Location = New System.Drawing.Point(3, 3)
        Me.PnlInfo.Name = "PnlInfo"
        Me.PnlInfo.Size = New System.Drawing.Size(336, 49)
        Me.PnlInfo.TabIndex = 1
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(3, 12)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(330, 27)
        Me.lblInfo.TabIndex = 1
        Me.lblInfo.Text = "כאן תוכל לתת מידע זהה לגבי כל התמונות שבחרת"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpCopyBackup
        '
        Me.TlpCopyBackup.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpCopyBackup.ColumnCount = 2
        Me.TlpCopyBackup.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TlpCopyBackup.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpCopyBackup.Controls.Add(Me.ChkPicCopyBackup, 0, 0)
        Me.TlpCopyBackup.Controls.Add(Me.BtnBackupFolder, 1, 0)
        Me.TlpCopyBackup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpCopyBackup.Location = New System.Drawing.Point(3, 3)
        Me.TlpCopyBackup.Name = "TlpCopyBackup"
        Me.TlpCopyBackup.RowCount = 1
        Me.TlpCopyBackup.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCopyBackup.Size = New System.Drawing.Size(342, 34)
        Me.TlpCopyBackup.TabIndex = 3
        '
        'ChkPicCopyBackup
        '
        Me.ChkPicCopyBackup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkPicCopyBackup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkPicCopyBackup.Location = New System.Drawing.Point(39, 4)
        Me.ChkPicCopyBackup.Name = "ChkPicCopyBackup"
        Me.ChkPicCopyBackup.Size = New System.Drawing.Size(299, 26)
        Me.ChkPicCopyBackup.TabIndex = 4
        Me.ChkPicCopyBackup.Text = "העתק גם תמונות מקור לספרית גיבוי"
        Me.ChkPicCopyBackup.UseVisualStyleBackColor = True
        '
        'BtnBackupFolder
        '
        Me.BtnBackupFolder.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnBackupFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBackupFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnBackupFolder.Location = New System.Drawing.Point(4, 4)
        Me.BtnBackupFolder.Name = "BtnBackupFolder"
        Me.BtnBackupFolder.Size = New System.Drawing.Size(28, 26)
        Me.BtnBackupFolder.TabIndex = 5
        Me.BtnBackupFolder.UseVisualStyleBackColor = False
        '
        'TlpFileName
        '
        Me.TlpFileName.ColumnCount = 1
        Me.TlpFileName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpFileName.Controls.Add(Me.lblSameInfo, 0, 2)
        Me.TlpFileName.Controls.Add(Me.lblFileName, 0, 0)
        Me.TlpFileName.Controls.Add(Me.TlpFileNameAdd, 0, 1)
        Me.TlpFileName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpFileName.Location = New System.Drawing.Point(3, 218)
        Me.TlpFileName.Name = "TlpFileName"
        Me.TlpFileName.RowCount = 3
        Me.TlpFileName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpFileName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpFileName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpFileName.Size = New System.Drawing.Size(342, 122)
        Me.TlpFileName.TabIndex = 4
        '
        'lblSameInfo
        '
        Me.lblSameInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSameInfo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSameInfo.Location = New System.Drawing.Point(3, 104)
        Me.lblSameInfo.Name = "lblSameInfo"
        Me.lblSameInfo.Size = New System.Drawing.Size(336, 18)
        Me.lblSameInfo.TabIndex = 3
        Me.lblSameInfo.Text = "קבע פרטים לגבי כל התמונות שנגררו"
        Me.lblSameInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFileName
        '
        Me.lblFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblFileName.Location = New System.Drawing.Point(3, 12)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(336, 18)
        Me.lblFileName.TabIndex = 1
        Me.lblFileName.Text = "תן שם קובץ זהה לכל התמונות"
        Me.lblFileName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpFileNameAdd
        '
        Me.TlpFileNameAdd.ColumnCount = 2
        Me.TlpFileNameAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpFileNameAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TlpFileNameAdd.Controls.Add(Me.TxtFileName, 1, 0)
        Me.TlpFileNameAdd.Controls.Add(Me.BtnCleanText, 0, 0)
        Me.TlpFileNameAdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpFileNameAdd.Location = New System.Drawing.Point(3, 33)
        Me.TlpFileNameAdd.Name = "TlpFileNameAdd"
        Me.TlpFileNameAdd.RowCount = 1
        Me.TlpFileNameAdd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpFileNameAdd.Size = New System.Drawing.Size(336, 55)
        Me.TlpFileNameAdd.TabIndex = 2
        '
        'TxtFileName
        '
        Me.TxtFileName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFileName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TxtFileName.Location = New System.Drawing.Point(3, 16)
        Me.TxtFileName.MaxLength = 254
        Me.TxtFileName.Name = "TxtFileName"
        Me.TxtFileName.Size = New System.Drawing.Size(263, 23)
        Me.TxtFileName.TabIndex = 0
        '
        'BtnCleanText
        '
        Me.BtnCleanText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnCleanText.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnCleanText.BackgroundImage = CType(resources.GetObject("BtnCleanText.BackgroundImage"), System.Drawing.Image)
        Me.BtnCleanText.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCleanText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCleanText.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnCleanText.Location = New System.Drawing.Point(273, 3)
        Me.BtnCleanText.Name = "BtnCleanText"
        Me.BtnCleanText.Size = New System.Drawing.Size(60, 49)
        Me.BtnCleanText.TabIndex = 13
        Me.BtnCleanText.Text = "נקה"
        Me.BtnCleanText.UseVisualStyleBackColor = False
        '
        'frmAddPics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(348, 557)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddPics"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "קבע מידע זהה לכל התמונות"
        Me.TlpTop.ResumeLayout(False)
        Me.TlpCmd.ResumeLayout(False)
        Me.TlpDown.ResumeLayout(False)
        Me.TlpDown.PerformLayout()
        Me.TlpDate.ResumeLayout(False)
        Me.TlpDate.PerformLayout()
        Me.TlpInfo.ResumeLayout(False)
        Me.PnlInfo.ResumeLayout(False)
        Me.TlpCopyBackup.ResumeLayout(False)
        Me.TlpFileName.ResumeLayout(False)
        Me.TlpFileNameAdd.ResumeLayout(False)
        Me.TlpFileNameAdd.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnSavePictures As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpCmd As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpDown As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TxtFileName As System.Windows.Forms.TextBox
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblPicTitle As System.Windows.Forms.Label
    Friend WithEvents txtDescribe As System.Windows.Forms.TextBox
    Friend WithEvents lblPicDescribe As System.Windows.Forms.Label
    Friend WithEvents lblCategory1 As System.Windows.Forms.Label
    Friend WithEvents lblPicDate As System.Windows.Forms.Label
    Friend WithEvents lblAge As System.Windows.Forms.Label
    Friend WithEvents txtPicHebDate As System.Windows.Forms.TextBox
    Friend WithEvents lblPicHebDate As System.Windows.Forms.Label
    Friend WithEvents txtPicAge As System.Windows.Forms.TextBox
    Friend WithEvents txtPicDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents BtnCleanText As System.Windows.Forms.Button
    Friend WithEvents lblCategory2 As System.Windows.Forms.Label
    Friend WithEvents lblCategory3 As System.Windows.Forms.Label
    Friend WithEvents BtnCategories As System.Windows.Forms.Button
    Friend WithEvents CmbCategory2 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCategory1 As System.Windows.Forms.ComboBox
    Friend WithEvents TlpInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ChkSaveToPic As System.Windows.Forms.CheckBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents PnlInfo As System.Windows.Forms.Panel
    Friend WithEvents tmrCmbChange As System.Windows.Forms.Timer
    Friend WithEvents TlpCopyBackup As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ChkPicCopyBackup As System.Windows.Forms.CheckBox
    Friend WithEvents BtnBackupFolder As System.Windows.Forms.Button
    Friend WithEvents TlpDate As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpFileName As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpFileNameAdd As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSameInfo As System.Windows.Forms.Label
    Friend WithEvents CmbCategory3 As System.Windows.Forms.ComboBox
End Class
