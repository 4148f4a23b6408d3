Partial Class frmTop
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTop))
        Me.BtnCalendar.Location = New System.Drawing.Point(78, 3)
        Me.BtnCalendar.Name = "BtnCalendar"
        Me.BtnCalendar.Size = New System.Drawing.Size(51, 27)
        Me.BtnCalendar.TabIndex = 7
        Me.BtnCalendar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCalendar.UseVisualStyleBackColor = False
        Me.BtnYearCalendar.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnYearCalendar.BackgroundImage = CType(resources.GetObject("BtnYearCalendar.BackgroundImage"), System.Drawing.Image)
        Me.BtnYearCalendar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnYearCalendar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnYearCalendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnYearCalendar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnYearCalendar.Location = New System.Drawing.Point(11, 3)
        Me.BtnYearCalendar.Name = "BtnYearCalendar"
        Me.BtnYearCalendar.Size = New System.Drawing.Size(51, 27)
        Me.BtnYearCalendar.TabIndex = 6
        Me.BtnYearCalendar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnYearCalendar.UseVisualStyleBackColor = False
        Me.btnShowHistory.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnShowHistory.BackgroundImage = CType(resources.GetObject("btnShowHistory.BackgroundImage"), System.Drawing.Image)
        Me.btnShowHistory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnShowHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShowHistory.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnShowHistory.Location = New System.Drawing.Point(145, 3)
        Me.btnShowHistory.Name = "btnShowHistory"
        Me.btnShowHistory.Size = New System.Drawing.Size(51, 27)
        Me.btnShowHistory.TabIndex = 4
        Me.btnShowHistory.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnShowHistory.UseVisualStyleBackColor = False
        Me.BtnShowVid.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnShowVid.BackgroundImage = CType(resources.GetObject("BtnShowVid.BackgroundImage"), System.Drawing.Image)
        Me.BtnShowVid.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnShowVid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnShowVid.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnShowVid.Location = New System.Drawing.Point(279, 3)
        Me.BtnShowVid.Name = "BtnShowVid"
        Me.BtnShowVid.Size = New System.Drawing.Size(51, 27)
        Me.BtnShowVid.TabIndex = 1
        Me.BtnShowVid.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnShowVid.UseVisualStyleBackColor = False
        Me.BtnShowPic.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnShowPic.BackgroundImage = CType(resources.GetObject("BtnShowPic.BackgroundImage"), System.Drawing.Image)
        Me.BtnShowPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnShowPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnShowPic.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnShowPic.Location = New System.Drawing.Point(212, 3)
        Me.BtnShowPic.Name = "BtnShowPic"
        Me.BtnShowPic.Size = New System.Drawing.Size(51, 27)
        Me.BtnShowPic.TabIndex = 2
        Me.BtnShowPic.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnShowPic.UseVisualStyleBackColor = False
        Me.TabApps2.Controls.Add(Me.PnlApps2)
        Me.TabApps2.Location = New System.Drawing.Point(4, 22)
        Me.TabApps2.Name = "TabApps2"
        Me.TabApps2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabApps2.Size = New System.Drawing.Size(341, 39)
        Me.TabApps2.TabIndex = 5
        Me.TabApps2.Text = "ייצוא"
        Me.TabApps2.UseVisualStyleBackColor = True
        Me.PnlApps2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.PnlApps2.Controls.Add(Me.TlpApplication2)
        Me.PnlApps2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlApps2.Location = New System.Drawing.Point(3, 3)
        Me.PnlApps2.Name = "PnlApps2"
        Me.PnlApps2.Size = New System.Drawing.Size(335, 33)
        Me.PnlApps2.TabIndex = 0
        Me.TlpApplication2.ColumnCount = 9
        Me.TlpApplication2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpApplication2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.0!))
        Me.TlpApplication2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.0!))
        Me.TlpApplication2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.0!))
        Me.TlpApplication2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.0!))
        Me.TlpApplication2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.0!))
        Me.TlpApplication2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.0!))
        Me.TlpApplication2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.0!))
        Me.TlpApplication2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpApplication2.Controls.Add(Me.btnCreateFamilyTree, 3, 0)
        Me.TlpApplication2.Controls.Add(Me.BtnMyFamilyApps, 7, 0)
        Me.TlpApplication2.Controls.Add(Me.btnCreateTree, 1, 0)
        Me.TlpApplication2.Controls.Add(Me.btnShowReports, 5, 0)
        Me.TlpApplication2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpApplication2.Location = New System.Drawing.Point(0, 0)
        Me.TlpApplication2.Name = "TlpApplication2"
        Me.TlpApplication2.RowCount = 1
        Me.TlpApplication2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpApplication2.Size = New System.Drawing.Size(335, 33)
        Me.TlpApplication2.TabIndex = 5
        Me.btnCreateFamilyTree.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnCreateFamilyTree.BackgroundImage = CType(resources.GetObject("btnCreateFamilyTree.BackgroundImage"), System.Drawing.Image)
        Me.btnCreateFamilyTree.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCreateFamilyTree.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCreateFamilyTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCreateFamilyTree.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCreateFamilyTree.Location = New System.Drawing.Point(179, 3)
        Me.btnCreateFamilyTree.Name = "btnCreateFamilyTree"
        Me.btnCreateFamilyTree.Size = New System.Drawing.Size(64, 27)
        Me.btnCreateFamilyTree.TabIndex = 15
        Me.btnCreateFamilyTree.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCreateFamilyTree.UseVisualStyleBackColor = False
        Me.BtnMyFamilyApps.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnMyFamilyApps.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMyFamilyApps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMyFamilyApps.Location = New System.Drawing.Point(13, 3)
        Me.BtnMyFamilyApps.Name = "BtnMyFamilyApps"
        Me.BtnMyFamilyApps.Size = New System.Drawing.Size(64, 27)
        Me.BtnMyFamilyApps.TabIndex = 14
        Me.BtnMyFamilyApps.Text = "My"
        Me.BtnMyFamilyApps.UseVisualStyleBackColor = False
        Me.BtnMyFamilyApps.Visible = False
        Me.btnCreateTree.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnCreateTree.BackgroundImage = CType(resources.GetObject("btnCreateTree.BackgroundImage"), System.Drawing.Image)
        Me.btnCreateTree.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCreateTree.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCreateTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCreateTree.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCreateTree.Location = New System.Drawing.Point(262, 3)
        Me.btnCreateTree.Name = "btnCreateTree"
        Me.btnCreateTree.Size = New System.Drawing.Size(64, 27)
        Me.btnCreateTree.TabIndex = 13
        Me.btnCreateTree.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCreateTree.UseVisualStyleBackColor = False
        Me.btnShowReports.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnShowReports.BackgroundImage = CType(resources.GetObject("btnShowReports.BackgroundImage"), System.Drawing.Image)
        Me.btnShowReports.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnShowReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShowReports.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnShowReports.Location = New System.Drawing.Point(96, 3)
        Me.btnShowReports.Name = "btnShowReports"
        Me.btnShowReports.Size = New System.Drawing.Size(64, 27)
        Me.btnShowReports.TabIndex = 4
        Me.btnShowReports.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnShowReports.UseVisualStyleBackColor = False
        Me.TabEdit.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabEdit.Controls.Add(Me.PnlEdit)
        Me.TabEdit.Location = New System.Drawing.Point(4, 22)
        Me.TabEdit.Name = "TabEdit"
        Me.TabEdit.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEdit.Size = New System.Drawing.Size(341, 39)
        Me.TabEdit.TabIndex = 1
        Me.TabEdit.Text = "עריכה"
        Me.TabEdit.UseVisualStyleBackColor = True
        Me.PnlEdit.Controls.Add(Me.TlpEdit)
        Me.PnlEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlEdit.Location = New System.Drawing.Point(3, 3)
        Me.PnlEdit.Name = "PnlEdit"
        Me.PnlEdit.Size = New System.Drawing.Size(335, 33)
        Me.PnlEdit.TabIndex = 0
        Me.TlpEdit.ColumnCount = 7
        Me.TlpEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.030928!))
        Me.TlpEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.35052!))
        Me.TlpEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.123711!))
        Me.TlpEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.35052!))
        Me.TlpEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.185567!))
        Me.TlpEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.92784!))
        Me.TlpEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.030928!))
        Me.TlpEdit.Controls.Add(Me.BtnEditHomePage, 5, 0)
        Me.TlpEdit.Controls.Add(Me.BtnDeleteFamily, 3, 0)
        Me.TlpEdit.Controls.Add(Me.BtnAddFamily, 1, 0)
        Me.TlpEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpEdit.Location = New System.Drawing.Point(0, 0)
        Me.TlpEdit.Name = "TlpEdit"
        Me.TlpEdit.RowCount = 1
        Me.TlpEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpEdit.Size = New System.Drawing.Size(335, 33)
        Me.TlpEdit.TabIndex = 11
        Me.BtnEditHomePage.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnEditHomePage.BackgroundImage = CType(resources.GetObject("BtnEditHomePage.BackgroundImage"), System.Drawing.Image)
        Me.BtnEditHomePage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnEditHomePage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEditHomePage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnEditHomePage.Location = New System.Drawing.Point(11, 3)
        Me.BtnEditHomePage.Name = "BtnEditHomePage"
        Me.BtnEditHomePage.Size = New System.Drawing.Size(97, 27)
        Me.BtnEditHomePage.TabIndex = 11
        Me.BtnEditHomePage.UseVisualStyleBackColor = False
        Me.BtnDeleteFamily.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnDeleteFamily.BackgroundImage = CType(resources.GetObject("BtnDeleteFamily.BackgroundImage"), System.Drawing.Image)
        Me.BtnDeleteFamily.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnDeleteFamily.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnDeleteFamily.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnDeleteFamily.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnDeleteFamily.Location = New System.Drawing.Point(134, 3)
        Me.BtnDeleteFamily.Name = "BtnDeleteFamily"
        Me.BtnDeleteFamily.Size = New System.Drawing.Size(88, 27)
        Me.BtnDeleteFamily.TabIndex = 10
        Me.BtnDeleteFamily.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnDeleteFamily.UseVisualStyleBackColor = False
        Me.BtnAddFamily.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnAddFamily.BackgroundImage = CType(resources.GetObject("BtnAddFamily.BackgroundImage"), System.Drawing.Image)
        Me.BtnAddFamily.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnAddFamily.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAddFamily.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnAddFamily.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnAddFamily.Location = New System.Drawing.Point(241, 3)
        Me.BtnAddFamily.Name = "BtnAddFamily"
        Me.BtnAddFamily.Size = New System.Drawing.Size(88, 27)
        Me.BtnAddFamily.TabIndex = 9
        Me.BtnAddFamily.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddFamily.UseVisualStyleBackColor = False
        Me.TabManage.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabManage.Controls.Add(Me.PnlManage)
        Me.TabManage.Location = New System.Drawing.Point(4, 22)
        Me.TabManage.Name = "TabManage"
        Me.TabManage.Padding = New System.Windows.Forms.Padding(3)
        Me.TabManage.Size = New System.Drawing.Size(341, 39)
        Me.TabManage.TabIndex = 2
        Me.TabManage.Text = "ניהול"
        Me.TabManage.UseVisualStyleBackColor = True
        Me.PnlManage.Controls.Add(Me.TlpManage)
        Me.PnlManage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlManage.Location = New System.Drawing.Point(3, 3)
        Me.PnlManage.Name = "PnlManage"
        Me.PnlManage.Size = New System.Drawing.Size(335, 33)
        Me.PnlManage.TabIndex = 0
        Me.TlpManage.ColumnCount = 11
        Me.TlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.3787879!))
        Me.TlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.9394!))
        Me.TlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.136364!))
        Me.TlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.9394!))
        Me.TlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.136364!))
        Me.TlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.9394!))
        Me.TlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.136364!))
        Me.TlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.9394!))
        Me.TlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.136364!))
        Me.TlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.9394!))
        Me.TlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.3787879!))
        Me.TlpManage.Controls.Add(Me.BtnLicense2, 9, 0)
        Me.TlpManage.Controls.Add(Me.BtnDeployFamily, 1, 0)
        Me.TlpManage.Controls.Add(Me.BtnManageData, 3, 0)
        Me.TlpManage.Controls.Add(Me.BtnManageFiles, 5, 0)
        Me.TlpManage.Controls.Add(Me.BtnBackup, 7, 0)
        Me.TlpManage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpManage.Location = New System.Drawing.Point(0, 0)
        Me.TlpManage.Name = "TlpManage"
        Me.TlpManage.RowCount = 1
        Me.TlpManage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpManage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TlpManage.Size = New System.Drawing.Size(335, 33)
        Me.TlpManage.TabIndex = 15
        Me.BtnLicense2.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnLicense2.BackgroundImage = CType(resources.GetObject("BtnLicense2.BackgroundImage"), System.Drawing.Image)
        Me.BtnLicense2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnLicense2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLicense2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnLicense2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnLicense2.Location = New System.Drawing.Point(10, 3)
        Me.BtnLicense2.Name = "BtnLicense2"
        Me.BtnLicense2.Size = New System.Drawing.Size(57, 27)
        Me.BtnLicense2.TabIndex = 14
        Me.BtnLicense2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnLicense2.UseVisualStyleBackColor = False
        Me.BtnDeployFamily.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnDeployFamily.BackgroundImage = CType(resources.GetObject("BtnDeployFamily.BackgroundImage"), System.Drawing.Image)
        Me.BtnDeployFamily.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnDeployFamily.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnDeployFamily.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnDeployFamily.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnDeployFamily.Location = New System.Drawing.Point(274, 3)
        Me.BtnDeployFamily.Name = "BtnDeployFamily"
        Me.BtnDeployFamily.Size = New System.Drawing.Size(57, 27)
        Me.BtnDeployFamily.TabIndex = 10
        Me.BtnDeployFamily.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnDeployFamily.UseVisualStyleBackColor = False
        Me.BtnManageData.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnManageData.BackgroundImage = CType(resources.GetObject("BtnManageData.BackgroundImage"), System.Drawing.Image)
        Me.BtnManageData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnManageData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnManageData.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnManageData.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnManageData.Location = New System.Drawing.Point(208, 3)
        Me.BtnManageData.Name = "BtnManageData"
        Me.BtnManageData.Size = New System.Drawing.Size(57, 27)
        Me.BtnManageData.TabIndex = 11
        Me.BtnManageData.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnManageData.UseVisualStyleBackColor = False
        Me.BtnManageFiles.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnManageFiles.BackgroundImage = CType(resources.GetObject("BtnManageFiles.BackgroundImage"), System.Drawing.Image)
        Me.BtnManageFiles.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnManageFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnManageFiles.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnManageFiles.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnManageFiles.Location = New System.Drawing.Point(142, 3)
        Me.BtnManageFiles.Name = "BtnManageFiles"
        Me.BtnManageFiles.Size = New System.Drawing.Size(57, 27)
        Me.BtnManageFiles.TabIndex = 12
        Me.BtnManageFiles.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnManageFiles.UseVisualStyleBackColor = False
        Me.BtnBackup.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnBackup.BackgroundImage = CType(resources.GetObject("BtnBackup.BackgroundImage"), System.Drawing.Image)
        Me.BtnBackup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnBackup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnBackup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnBackup.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnBackup.Location = New System.Drawing.Point(76, 3)
        Me.BtnBackup.Name = "BtnBackup"
        Me.BtnBackup.Size = New System.Drawing.Size(57, 27)
        Me.BtnBackup.TabIndex = 13
        Me.BtnBackup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnBackup.UseVisualStyleBackColor = False
        Me.TabSettings.Controls.Add(Me.PnlSettings)
        Me.TabSettings.Location = New System.Drawing.Point(4, 22)
        Me.TabSettings.Name = "TabSettings"
        Me.TabSettings.Size = New System.Drawing.Size(341, 39)
        Me.TabSettings.TabIndex = 6
        Me.TabSettings.Text = "הגדרות"
        Me.TabSettings.UseVisualStyleBackColor = True
        Me.PnlSettings.BackColor = System.Drawing.Color.LightSkyBlue
        Me.PnlSettings.Controls.Add(Me.TlpSettings)
        Me.PnlSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlSettings.Location = New System.Drawing.Point(0, 0)
        Me.PnlSettings.Name = "PnlSettings"
        Me.PnlSettings.Size = New System.Drawing.Size(341, 39)
        Me.PnlSettings.TabIndex = 0
        Me.TlpSettings.ColumnCount = 9
        Me.TlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.0!))
        Me.TlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.0!))
        Me.TlpSettings.Controls.Add(Me.BtnSettings, 1, 0)
        Me.TlpSettings.Controls.Add(Me.BtnEmailSettings, 3, 0)
        Me.TlpSettings.Controls.Add(Me.BtnAbout2, 7, 0)
        Me.TlpSettings.Controls.Add(Me.BtnHelp, 5, 0)
        Me.TlpSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSettings.Location = New System.Drawing.Point(0, 0)
        Me.TlpSettings.Name = "TlpSettings"
        Me.TlpSettings.RowCount = 1
        Me.TlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSettings.Size = New System.Drawing.Size(341, 39)
        Me.TlpSettings.TabIndex = 1
        Me.BtnSettings.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnSettings.BackgroundImage = CType(resources.GetObject("BtnSettings.BackgroundImage"), System.Drawing.Image)
        Me.BtnSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSettings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSettings.Location = New System.Drawing.Point(263, 3)
        Me.BtnSettings.Name = "BtnSettings"
        Me.BtnSettings.Size = New System.Drawing.Size(72, 33)
        Me.BtnSettings.TabIndex = 0
        Me.BtnSettings.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSettings.UseVisualStyleBackColor = False
        Me.BtnEmailSettings.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnEmailSettings.BackgroundImage = CType(resources.GetObject("BtnEmailSettings.BackgroundImage"), System.Drawing.Image)
        Me.BtnEmailSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnEmailSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnEmailSettings.Location = New System.Drawing.Point(179, 3)
        Me.BtnEmailSettings.Name = "BtnEmailSettings"
        Me.BtnEmailSettings.Size = New System.Drawing.Size(72, 33)
        Me.BtnEmailSettings.TabIndex = 1
        Me.BtnEmailSettings.UseVisualStyleBackColor = False
        Me.BtnAbout2.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnAbout2.BackgroundImage = CType(resources.GetObject("BtnAbout2.BackgroundImage"), System.Drawing.Image)
        Me.BtnAbout2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnAbout2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAbout2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAbout2.Location = New System.Drawing.Point(11, 3)
        Me.BtnAbout2.Name = "BtnAbout2"
        Me.BtnAbout2.Size = New System.Drawing.Size(72, 33)
        Me.BtnAbout2.TabIndex = 2
        Me.BtnAbout2.UseVisualStyleBackColor = False
        Me.BtnHelp.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnHelp.BackgroundImage = CType(resources.GetObject("BtnHelp.BackgroundImage"), System.Drawing.Image)
        Me.BtnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnHelp.Location = New System.Drawing.Point(95, 3)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(72, 33)
        Me.BtnHelp.TabIndex = 3
        Me.BtnHelp.UseVisualStyleBackColor = False
        Me.BtnSaveDragPicCancel.BackColor = System.Drawing.Color.LightSalmon
        Me.BtnSaveDragPicCancel.BackgroundImage = CType(resources.GetObject("BtnSaveDragPicCancel.BackgroundImage"), System.Drawing.Image)
        Me.BtnSaveDragPicCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnSaveDragPicCancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSaveDragPicCancel.Location = New System.Drawing.Point(582, 3)
        Me.BtnSaveDragPicCancel.Name = "BtnSaveDragPicCancel"
        Me.BtnSaveDragPicCancel.Size = New System.Drawing.Size(14, 65)
        Me.BtnSaveDragPicCancel.TabIndex = 12
        Me.BtnSaveDragPicCancel.UseVisualStyleBackColor = False
        Me.BtnSaveDragPicCancel.Visible = False
        Me.BtnSaveDragPic.BackgroundImage = CType(resources.GetObject("BtnSaveDragPic.BackgroundImage"), System.Drawing.Image)
        Me.BtnSaveDragPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnSaveDragPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSaveDragPic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSaveDragPic.Location = New System.Drawing.Point(602, 3)
        Me.BtnSaveDragPic.Name = "BtnSaveDragPic"
        Me.BtnSaveDragPic.Size = New System.Drawing.Size(24, 65)
        Me.BtnSaveDragPic.TabIndex = 5
        Me.BtnSaveDragPic.Text = "שמור תמונות"
        Me.BtnSaveDragPic.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSaveDragPic.UseVisualStyleBackColor = True
        Me.BtnSaveDragPic.Visible = False
        Me.BtnShow.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnShow.BackgroundImage = CType(resources.GetObject("BtnShow.BackgroundImage"), System.Drawing.Image)
        Me.BtnShow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnShow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnShow.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnShow.Location = New System.Drawing.Point(632, 3)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(34, 65)
        Me.BtnShow.TabIndex = 10
        Me.BtnShow.Text = "תצוגה"
        Me.BtnShow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnShow.UseVisualStyleBackColor = False
        Me.BtnShow.Visible = False
        Me.PnlMapAction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlMapAction.Controls.Add(Me.tlpMapAction)
        Me.PnlMapAction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMapAction.Location = New System.Drawing.Point(437, 3)
        Me.PnlMapAction.Name = "PnlMapAction"
        Me.PnlMapAction.Size = New System.Drawing.Size(139, 65)
        Me.PnlMapAction.TabIndex = 5
        Me.PnlMapAction.Visible = False
        Me.tlpMapAction.ColumnCount = 6
        Me.tlpMapAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.tlpMapAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.tlpMapAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMapAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMapAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMapAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMapAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMapAction.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMapAction.Controls.Add(Me.BtnOpenMap, 0, 0)
        Me.tlpMapAction.Controls.Add(Me.txtMapName, 2, 1)
        Me.tlpMapAction.Controls.Add(Me.BtnSaveMap, 1, 0)
        Me.tlpMapAction.Controls.Add(Me.BtnSaveAsMap, 1, 1)
        Me.tlpMapAction.Controls.Add(Me.lblMapName, 2, 0)
        Me.tlpMapAction.Controls.Add(Me.BtnNewMap, 0, 1)
        Me.tlpMapAction.Controls.Add(Me.BtnSeqPrintScreen, 3, 0)
        Me.tlpMapAction.Controls.Add(Me.BtnRestoreSize, 4, 0)
        Me.tlpMapAction.Controls.Add(Me.BtnRedoMap, 3, 1)
        Me.tlpMapAction.Controls.Add(Me.BtnChangeColorMap, 5, 0)
        Me.tlpMapAction.Controls.Add(Me.BtnMultiSelectCancel, 5, 1)
        Me.tlpMapAction.Controls.Add(Me.BtnUndoMap, 4, 1)
        Me.tlpMapAction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMapAction.Location = New System.Drawing.Point(0, 0)
        Me.tlpMapAction.Name = "tlpMapAction"
        Me.tlpMapAction.RowCount = 2
        Me.tlpMapAction.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 53.33334!))
        Me.tlpMapAction.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 46.66666!))
        Me.tlpMapAction.Size = New System.Drawing.Size(137, 63)
        Me.tlpMapAction.TabIndex = 22
        Me.BtnOpenMap.BackgroundImage = CType(resources.GetObject("BtnOpenMap.BackgroundImage"), System.Drawing.Image)
        Me.BtnOpenMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnOpenMap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOpenMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnOpenMap.Location = New System.Drawing.Point(125, 3)
        Me.BtnOpenMap.Name = "BtnOpenMap"
        Me.BtnOpenMap.Size = New System.Drawing.Size(9, 27)
        Me.BtnOpenMap.TabIndex = 19
        Me.BtnOpenMap.UseVisualStyleBackColor = True
        Me.txtMapName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMapName.Location = New System.Drawing.Point(63, 36)
        Me.txtMapName.Name = "txtMapName"
        Me.txtMapName.Size = New System.Drawing.Size(41, 20)
        Me.txtMapName.TabIndex = 23
        Me.txtMapName.Visible = False
        Me.BtnSaveMap.BackgroundImage = CType(resources.GetObject("BtnSaveMap.BackgroundImage"), System.Drawing.Image)
        Me.BtnSaveMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSaveMap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSaveMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSaveMap.Location = New System.Drawing.Point(110, 3)
        Me.BtnSaveMap.Name = "BtnSaveMap"
        Me.BtnSaveMap.Size = New System.Drawing.Size(9, 27)
        Me.BtnSaveMap.TabIndex = 18
        Me.BtnSaveMap.UseVisualStyleBackColor = True
        Me.BtnSaveAsMap.BackgroundImage = CType(resources.GetObject("BtnSaveAsMap.BackgroundImage"), System.Drawing.Image)
        Me.BtnSaveAsMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSaveAsMap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSaveAsMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSaveAsMap.Location = New System.Drawing.Point(110, 36)
        Me.BtnSaveAsMap.Name = "BtnSaveAsMap"
        Me.BtnSaveAsMap.Size = New System.Drawing.Size(9, 24)
        Me.BtnSaveAsMap.TabIndex = 22
        Me.BtnSaveAsMap.UseVisualStyleBackColor = True
        Me.lblMapName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMapName.Location = New System.Drawing.Point(63, 0)
        Me.lblMapName.Name = "lblMapName"
        Me.lblMapName.Size = New System.Drawing.Size(41, 33)
        Me.lblMapName.TabIndex = 24
        Me.lblMapName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnNewMap.BackgroundImage = CType(resources.GetObject("BtnNewMap.BackgroundImage"), System.Drawing.Image)
        Me.BtnNewMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnNewMap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNewMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnNewMap.Enabled = False
        Me.BtnNewMap.Location = New System.Drawing.Point(125, 36)
        Me.BtnNewMap.Name = "BtnNewMap"
        Me.BtnNewMap.Size = New System.Drawing.Size(9, 24)
        Me.BtnNewMap.TabIndex = 25
        Me.BtnNewMap.UseVisualStyleBackColor = True
        Me.BtnSeqPrintScreen.BackgroundImage = CType(resources.GetObject("BtnSeqPrintScreen.BackgroundImage"), System.Drawing.Image)
        Me.BtnSeqPrintScreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSeqPrintScreen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSeqPrintScreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSeqPrintScreen.Location = New System.Drawing.Point(43, 3)
        Me.BtnSeqPrintScreen.Name = "BtnSeqPrintScreen"
        Me.BtnSeqPrintScreen.Size = New System.Drawing.Size(14, 27)
        Me.BtnSeqPrintScreen.TabIndex = 12
        Me.BtnSeqPrintScreen.UseVisualStyleBackColor = True
        Me.BtnRestoreSize.BackgroundImage = CType(resources.GetObject("BtnRestoreSize.BackgroundImage"), System.Drawing.Image)
        Me.BtnRestoreSize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnRestoreSize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRestoreSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnRestoreSize.Location = New System.Drawing.Point(23, 3)
        Me.BtnRestoreSize.Name = "BtnRestoreSize"
        Me.BtnRestoreSize.Size = New System.Drawing.Size(14, 27)
        Me.BtnRestoreSize.TabIndex = 21
        Me.BtnRestoreSize.UseVisualStyleBackColor = True
        Me.BtnRedoMap.BackgroundImage = CType(resources.GetObject("BtnRedoMap.BackgroundImage"), System.Drawing.Image)
        Me.BtnRedoMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnRedoMap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRedoMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnRedoMap.Enabled = False
        Me.BtnRedoMap.Location = New System.Drawing.Point(43, 36)
        Me.BtnRedoMap.Name = "BtnRedoMap"
        Me.BtnRedoMap.Size = New System.Drawing.Size(14, 24)
        Me.BtnRedoMap.TabIndex = 26
        Me.BtnRedoMap.UseVisualStyleBackColor = True
        Me.BtnChangeColorMap.BackgroundImage = CType(resources.GetObject("BtnChangeColorMap.BackgroundImage"), System.Drawing.Image)
        Me.BtnChangeColorMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnChangeColorMap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnChangeColorMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnChangeColorMap.Location = New System.Drawing.Point(3, 3)
        Me.BtnChangeColorMap.Name = "BtnChangeColorMap"
        Me.BtnChangeColorMap.Size = New System.Drawing.Size(14, 27)
        Me.BtnChangeColorMap.TabIndex = 15
        Me.BtnChangeColorMap.UseVisualStyleBackColor = True
        Me.BtnMultiSelectCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMultiSelectCancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMultiSelectCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnMultiSelectCancel.Location = New System.Drawing.Point(3, 36)
        Me.BtnMultiSelectCancel.Name = "BtnMultiSelectCancel"
        Me.BtnMultiSelectCancel.Size = New System.Drawing.Size(14, 24)
        Me.BtnMultiSelectCancel.TabIndex = 20
        Me.BtnMultiSelectCancel.Text = "Esc"
        Me.BtnMultiSelectCancel.UseVisualStyleBackColor = True
        Me.BtnUndoMap.BackgroundImage = CType(resources.GetObject("BtnUndoMap.BackgroundImage"), System.Drawing.Image)
        Me.BtnUndoMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnUndoMap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnUndoMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnUndoMap.Enabled = False
        Me.BtnUndoMap.Location = New System.Drawing.Point(23, 36)
        Me.BtnUndoMap.Name = "BtnUndoMap"
        Me.BtnUndoMap.Size = New System.Drawing.Size(14, 24)
        Me.BtnUndoMap.TabIndex = 27
        Me.BtnUndoMap.UseVisualStyleBackColor = True
        Me.lblMessage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(672, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(29, 71)
        Me.lblMessage.TabIndex = 15
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PnlUnder.Controls.Add(Me.PnlSet)
        Me.PnlUnder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlUnder.Location = New System.Drawing.Point(3, 80)
        Me.PnlUnder.Name = "PnlUnder"
        Me.PnlUnder.Size = New System.Drawing.Size(1014, 598)
        Me.PnlUnder.TabIndex = 3
        Me.PnlSet.Controls.Add(Me.PnlMyFamilyApps)
        Me.PnlSet.Controls.Add(Me.PnlBigVid)
        Me.PnlSet.Controls.Add(Me.PnlEvents)
        Me.PnlSet.Controls.Add(Me.PnlBigPic)
        Me.PnlSet.Controls.Add(Me.PnlUsePic)
        Me.PnlSet.Controls.Add(Me.PnlHisAndVid)
        Me.PnlSet.Controls.Add(Me.PnlCache)
        Me.PnlSet.Controls.Add(Me.BtnEditFamInfo)
        Me.PnlSet.Controls.Add(Me.PnlPicFam)
        Me.PnlSet.Controls.Add(Me.TlpStart)
        Me.PnlSet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlSet.Location = New System.Drawing.Point(0, 0)
        Me.PnlSet.Name = "PnlSet"
        Me.PnlSet.Size = New System.Drawing.Size(1014, 598)
        Me.PnlSet.TabIndex = 2
        Me.PnlMyFamilyApps.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.PnlMyFamilyApps.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlMyFamilyApps.Controls.Add(Me.TlpAbout2)
        Me.PnlMyFamilyApps.Controls.Add(Me.TlpMyFamilyApps)
        Me.PnlMyFamilyApps.Location = New System.Drawing.Point(151, 5)
        Me.PnlMyFamilyApps.Name = "PnlMyFamilyApps"
        Me.PnlMyFamilyApps.Size = New System.Drawing.Size(208, 275)
        Me.PnlMyFamilyApps.TabIndex = 12
        Me.PnlMyFamilyApps.Visible = False
        Me.TlpAbout2.ColumnCount = 1
        Me.TlpAbout2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpAbout2.Controls.Add(Me.LinkLabel1, 0, 5)
        Me.TlpAbout2.Controls.Add(Me.LinkLabel2, 0, 5)
        Me.TlpAbout2.Controls.Add(Me.lblDeployDateShowTop, 0, 4)
        Me.TlpAbout2.Controls.Add(Me.lblDeployDateTop, 0, 3)
        Me.TlpAbout2.Controls.Add(Me.lblVerNumberShowTop, 0, 2)
        Me.TlpAbout2.Controls.Add(Me.lblVerNumberTop, 0, 1)
        Me.TlpAbout2.Controls.Add(Me.lblAbout3Top, 0, 0)
        Me.TlpAbout2.Controls.Add(Me.lblLicStr, 0, 7)
        Me.TlpAbout2.Location = New System.Drawing.Point(40, 9)
        Me.TlpAbout2.Name = "TlpAbout2"
        Me.TlpAbout2.RowCount = 8
        Me.TlpAbout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.76596!))
        Me.TlpAbout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.6383!))
        Me.TlpAbout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.6383!))
        Me.TlpAbout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.6383!))
        Me.TlpAbout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.6383!))
        Me.TlpAbout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.6383!))
        Me.TlpAbout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.6383!))
        Me.TlpAbout2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.40425!))
        Me.TlpAbout2.Size = New System.Drawing.Size(198, 260)
        Me.TlpAbout2.TabIndex = 1
        Me.TlpAbout2.Visible = False
        Me.LinkLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(3, 168)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(192, 27)
        Me.LinkLabel1.TabIndex = 11
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://homepage.example"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LinkLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LinkLabel2.Location = New System.Drawing.Point(3, 141)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(192, 27)
        Me.LinkLabel2.TabIndex = 10
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "contact@mail.example"
        Me.LinkLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDeployDateShowTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeployDateShowTop.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDeployDateShowTop.Location = New System.Drawing.Point(3, 114)
        Me.lblDeployDateShowTop.Name = "lblDeployDateShowTop"
        Me.lblDeployDateShowTop.Size = New System.Drawing.Size(192, 27)
        Me.lblDeployDateShowTop.TabIndex = 6
        Me.lblDeployDateShowTop.Text = "02.01.2001"
        Me.lblDeployDateShowTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDeployDateTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeployDateTop.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDeployDateTop.Location = New System.Drawing.Point(3, 87)
        Me.lblDeployDateTop.Name = "lblDeployDateTop"
        Me.lblDeployDateTop.Size = New System.Drawing.Size(192, 27)
        Me.lblDeployDateTop.TabIndex = 8
        Me.lblDeployDateTop.Text = "תאריך הפצה"
        Me.lblDeployDateTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVerNumberShowTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVerNumberShowTop.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblVerNumberShowTop.Location = New System.Drawing.Point(3, 60)
        Me.lblVerNumberShowTop.Name = "lblVerNumberShowTop"
        Me.lblVerNumberShowTop.Size = New System.Drawing.Size(192, 27)
        Me.lblVerNumberShowTop.TabIndex = 5
        Me.lblVerNumberShowTop.Text = "1.3.1"
        Me.lblVerNumberShowTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVerNumberTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVerNumberTop.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblVerNumberTop.Location = New System.Drawing.Point(3, 33)
        Me.lblVerNumberTop.Name = "lblVerNumberTop"
        Me.lblVerNumberTop.Size = New System.Drawing.Size(192, 27)
        Me.lblVerNumberTop.TabIndex = 7
        Me.lblVerNumberTop.Text = "גירסה מספר"
        Me.lblVerNumberTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAbout3Top.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAbout3Top.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblAbout3Top.Location = New System.Drawing.Point(3, 0)
        Me.lblAbout3Top.Name = "lblAbout3Top"
        Me.lblAbout3Top.Size = New System.Drawing.Size(192, 33)
        Me.lblAbout3Top.TabIndex = 9
        Me.lblAbout3Top.Text = "FamilyBookPro"
        Me.lblAbout3Top.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLicStr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLicStr.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLicStr.Location = New System.Drawing.Point(3, 195)
        Me.lblLicStr.Name = "lblLicStr"
        Me.lblLicStr.Size = New System.Drawing.Size(192, 65)
        Me.lblLicStr.TabIndex = 12
        Me.lblLicStr.Text = "רישיון"
        Me.lblLicStr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TlpMyFamilyApps.ColumnCount = 1
        Me.TlpMyFamilyApps.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpMyFamilyApps.Controls.Add(Me.BtnPrivateStory, 0, 5)
    End Sub

End Class
