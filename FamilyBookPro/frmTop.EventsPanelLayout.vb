Imports Microsoft.Office.Interop
Imports OleDb
Imports System.Data.SqlClient
Imports WMPLib
Imports AxWMPLib


Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTop))
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TlpMyFamilyApps.Controls.Add(Me.BtnMyMap, 0, 4)
        Me.TlpMyFamilyApps.Controls.Add(Me.BtnPicStory, 0, 3)
        Me.TlpMyFamilyApps.Controls.Add(Me.BtmKeser, 0, 2)
        Me.TlpMyFamilyApps.Controls.Add(Me.BtnMyFamilyAppsOldMusic, 0, 1)
        Me.TlpMyFamilyApps.Controls.Add(Me.BtnMyFamilyAppsTopForm, 0, 0)
        Me.TlpMyFamilyApps.Controls.Add(Me.lblMyFamilyMsg, 0, 6)
        Me.TlpMyFamilyApps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpMyFamilyApps.Location = New System.Drawing.Point(0, 0)
        Me.TlpMyFamilyApps.Name = "TlpMyFamilyApps"
        Me.TlpMyFamilyApps.RowCount = 7
        Me.TlpMyFamilyApps.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpMyFamilyApps.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpMyFamilyApps.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpMyFamilyApps.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpMyFamilyApps.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpMyFamilyApps.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpMyFamilyApps.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpMyFamilyApps.Size = New System.Drawing.Size(206, 273)
        Me.TlpMyFamilyApps.TabIndex = 0
        Me.TlpMyFamilyApps.Visible = False
        '
        'BtnPrivateStory
        '
        Me.BtnPrivateStory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPrivateStory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnPrivateStory.Location = New System.Drawing.Point(3, 173)
        Me.BtnPrivateStory.Name = "BtnPrivateStory"
        Me.BtnPrivateStory.Size = New System.Drawing.Size(200, 28)
        Me.BtnPrivateStory.TabIndex = 5
        Me.BtnPrivateStory.Text = "סיפורי משפחה"
        Me.BtnPrivateStory.UseVisualStyleBackColor = True
        '
        'BtnMyMap
        '
        Me.BtnMyMap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMyMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMyMap.Location = New System.Drawing.Point(3, 139)
        Me.BtnMyMap.Name = "BtnMyMap"
        Me.BtnMyMap.Size = New System.Drawing.Size(200, 28)
        Me.BtnMyMap.TabIndex = 4
        Me.BtnMyMap.Text = "מפה משפחתית"
        Me.BtnMyMap.UseVisualStyleBackColor = True
        '
        'BtnPicStory
        '
        Me.BtnPicStory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPicStory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnPicStory.Location = New System.Drawing.Point(3, 105)
        Me.BtnPicStory.Name = "BtnPicStory"
        Me.BtnPicStory.Size = New System.Drawing.Size(200, 28)
        Me.BtnPicStory.TabIndex = 3
        Me.BtnPicStory.Text = "סיפורי תמונות"
        Me.BtnPicStory.UseVisualStyleBackColor = True
        '
        'BtmKeser
        '
        Me.BtmKeser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtmKeser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtmKeser.Location = New System.Drawing.Point(3, 71)
        Me.BtmKeser.Name = "BtmKeser"
        Me.BtmKeser.Size = New System.Drawing.Size(200, 28)
        Me.BtmKeser.TabIndex = 2
        Me.BtmKeser.Text = "קשרים משפחתיים"
        Me.BtmKeser.UseVisualStyleBackColor = True
        '
        'BtnMyFamilyAppsOldMusic
        '
        Me.BtnMyFamilyAppsOldMusic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMyFamilyAppsOldMusic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMyFamilyAppsOldMusic.Location = New System.Drawing.Point(3, 37)
        Me.BtnMyFamilyAppsOldMusic.Name = "BtnMyFamilyAppsOldMusic"
        Me.BtnMyFamilyAppsOldMusic.Size = New System.Drawing.Size(200, 28)
        Me.BtnMyFamilyAppsOldMusic.TabIndex = 1
        Me.BtnMyFamilyAppsOldMusic.Text = "מוסיקה מהעבר"
        Me.BtnMyFamilyAppsOldMusic.UseVisualStyleBackColor = True
        '
        'BtnMyFamilyAppsTopForm
        '
        Me.BtnMyFamilyAppsTopForm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMyFamilyAppsTopForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMyFamilyAppsTopForm.Location = New System.Drawing.Point(3, 3)
        Me.BtnMyFamilyAppsTopForm.Name = "BtnMyFamilyAppsTopForm"
        Me.BtnMyFamilyAppsTopForm.Size = New System.Drawing.Size(200, 28)
        Me.BtnMyFamilyAppsTopForm.TabIndex = 0
        Me.BtnMyFamilyAppsTopForm.Text = "מסך ראשי"
        Me.BtnMyFamilyAppsTopForm.UseVisualStyleBackColor = True
        '
        'lblMyFamilyMsg
        '
        Me.lblMyFamilyMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMyFamilyMsg.Location = New System.Drawing.Point(3, 204)
        Me.lblMyFamilyMsg.Name = "lblMyFamilyMsg"
        Me.lblMyFamilyMsg.Size = New System.Drawing.Size(200, 69)
        Me.lblMyFamilyMsg.TabIndex = 6
        Me.lblMyFamilyMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlBigVid
        '
        Me.PnlBigVid.Location = New System.Drawing.Point(77, 8)
        Me.PnlBigVid.Name = "PnlBigVid"
        Me.PnlBigVid.Size = New System.Drawing.Size(37, 42)
        Me.PnlBigVid.TabIndex = 10
        Me.PnlBigVid.Visible = False
        '
        'PnlEvents
        '
        Me.PnlEvents.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.PnlEvents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlEvents.Controls.Add(Me.TlpEvents)
        Me.PnlEvents.Location = New System.Drawing.Point(39, 286)
        Me.PnlEvents.Name = "PnlEvents"
        Me.PnlEvents.Size = New System.Drawing.Size(240, 340)
        Me.PnlEvents.TabIndex = 9
        Me.PnlEvents.Visible = False
        '
        'TlpEvents
        '
        Me.TlpEvents.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpEvents.ColumnCount = 1
        Me.TlpEvents.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpEvents.Controls.Add(Me.tlpEventTitle, 0, 2)
        Me.TlpEvents.Controls.Add(Me.TlpEventControl, 0, 3)
        Me.TlpEvents.Controls.Add(Me.dtg, 0, 4)
        Me.TlpEvents.Controls.Add(Me.TlpViewCurrentDate, 0, 1)
        Me.TlpEvents.Controls.Add(Me.TlpEventToday, 0, 0)
        Me.TlpEvents.Location = New System.Drawing.Point(3, 0)
        Me.TlpEvents.Name = "TlpEvents"
        Me.TlpEvents.RowCount = 5
        Me.TlpEvents.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.0!))
        Me.TlpEvents.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.0!))
        Me.TlpEvents.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.0!))
        Me.TlpEvents.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TlpEvents.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 68.0!))
        Me.TlpEvents.Size = New System.Drawing.Size(235, 338)
        Me.TlpEvents.TabIndex = 0
        '
        'tlpEventTitle
        '
        Me.tlpEventTitle.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpEventTitle.ColumnCount = 7
        Me.tlpEventTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.00287!))
        Me.tlpEventTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.000099!))
        Me.tlpEventTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.99267!))
        Me.tlpEventTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.000198!))
        Me.tlpEventTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.00198!))
        Me.tlpEventTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.000198!))
        Me.tlpEventTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.00198!))
        Me.tlpEventTitle.Controls.Add(Me.lblEventTitleEvents, 6, 0)
        Me.tlpEventTitle.Controls.Add(Me.lblEventTitleMemory, 4, 0)
        Me.tlpEventTitle.Controls.Add(Me.lblEventTitleMonth, 0, 0)
        Me.tlpEventTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpEventTitle.Location = New System.Drawing.Point(4, 48)
        Me.tlpEventTitle.Name = "tlpEventTitle"
        Me.tlpEventTitle.RowCount = 1
        Me.tlpEventTitle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpEventTitle.Size = New System.Drawing.Size(227, 13)
        Me.tlpEventTitle.TabIndex = 6
        '
        'lblEventTitleEvents
        '
        Me.lblEventTitleEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEventTitleEvents.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventTitleEvents.Location = New System.Drawing.Point(4, 1)
        Me.lblEventTitleEvents.Name = "lblEventTitleEvents"
        Me.lblEventTitleEvents.Size = New System.Drawing.Size(41, 11)
        Me.lblEventTitleEvents.TabIndex = 0
        Me.lblEventTitleEvents.Text = "אירועים"
        Me.lblEventTitleEvents.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEventTitleMemory
        '
        Me.lblEventTitleMemory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEventTitleMemory.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventTitleMemory.Location = New System.Drawing.Point(57, 1)
        Me.lblEventTitleMemory.Name = "lblEventTitleMemory"
        Me.lblEventTitleMemory.Size = New System.Drawing.Size(37, 11)
        Me.lblEventTitleMemory.TabIndex = 1
        Me.lblEventTitleMemory.Text = "אזכרות"
        Me.lblEventTitleMemory.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEventTitleMonth
        '
        Me.lblEventTitleMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEventTitleMonth.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventTitleMonth.Location = New System.Drawing.Point(166, 1)
        Me.lblEventTitleMonth.Name = "lblEventTitleMonth"
        Me.lblEventTitleMonth.Size = New System.Drawing.Size(57, 11)
        Me.lblEventTitleMonth.TabIndex = 2
        Me.lblEventTitleMonth.Text = "חודש"
        Me.lblEventTitleMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpEventControl
        '
        Me.TlpEventControl.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpEventControl.ColumnCount = 13
        Me.TlpEventControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.0101!))
        Me.TlpEventControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.1010101!))
        Me.TlpEventControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TlpEventControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TlpEventControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.010101!))
        Me.TlpEventControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.15152!))
        Me.TlpEventControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.10101!))
        Me.TlpEventControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.020202!))
        Me.TlpEventControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.10101!))
        Me.TlpEventControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.10101!))
        Me.TlpEventControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.020202!))
        Me.TlpEventControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.10101!))
        Me.TlpEventControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.10101!))
        Me.TlpEventControl.Controls.Add(Me.btnMemoryEngEvents, 9, 0)
        Me.TlpEventControl.Controls.Add(Me.btnMemoryHebEvents, 8, 0)
        Me.TlpEventControl.Controls.Add(Me.btnHebEvents, 11, 0)
        Me.TlpEventControl.Controls.Add(Me.BtnExcel, 6, 0)
        Me.TlpEventControl.Controls.Add(Me.ChkOnClickGotoFamily, 5, 0)
        Me.TlpEventControl.Controls.Add(Me.btnEngEvents, 12, 0)
        Me.TlpEventControl.Controls.Add(Me.BtnEventNext, 3, 0)
        Me.TlpEventControl.Controls.Add(Me.BtnEventPrevios, 2, 0)
        Me.TlpEventControl.Controls.Add(Me.BtnThisMonth, 0, 0)
        Me.TlpEventControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpEventControl.Location = New System.Drawing.Point(4, 68)
        Me.TlpEventControl.Name = "TlpEventControl"
        Me.TlpEventControl.RowCount = 1
        Me.TlpEventControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpEventControl.Size = New System.Drawing.Size(227, 37)
        Me.TlpEventControl.TabIndex = 5
        '
        'btnMemoryEngEvents
        '
        Me.btnMemoryEngEvents.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnMemoryEngEvents.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnMemoryEngEvents.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMemoryEngEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMemoryEngEvents.Location = New System.Drawing.Point(58, 4)
        Me.btnMemoryEngEvents.Name = "btnMemoryEngEvents"
        Me.btnMemoryEngEvents.Size = New System.Drawing.Size(15, 29)
        Me.btnMemoryEngEvents.TabIndex = 15
        Me.btnMemoryEngEvents.TabStop = True
        Me.btnMemoryEngEvents.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMemoryEngEvents.UseVisualStyleBackColor = False
        '
        'btnMemoryHebEvents
        '
        Me.btnMemoryHebEvents.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnMemoryHebEvents.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnMemoryHebEvents.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMemoryHebEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMemoryHebEvents.Location = New System.Drawing.Point(80, 4)
        Me.btnMemoryHebEvents.Name = "btnMemoryHebEvents"
        Me.btnMemoryHebEvents.Size = New System.Drawing.Size(15, 29)
        Me.btnMemoryHebEvents.TabIndex = 13
        Me.btnMemoryHebEvents.TabStop = True
        Me.btnMemoryHebEvents.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMemoryHebEvents.UseVisualStyleBackColor = False
        '
        'btnHebEvents
        '
        Me.btnHebEvents.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnHebEvents.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnHebEvents.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHebEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnHebEvents.Location = New System.Drawing.Point(31, 4)
        Me.btnHebEvents.Name = "btnHebEvents"
        Me.btnHebEvents.Size = New System.Drawing.Size(15, 29)
        Me.btnHebEvents.TabIndex = 12
        Me.btnHebEvents.TabStop = True
        Me.btnHebEvents.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHebEvents.UseVisualStyleBackColor = False
        '
        'BtnExcel
        '
        Me.BtnExcel.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnExcel.BackgroundImage = CType(resources.GetObject("BtnExcel.BackgroundImage"), System.Drawing.Image)
        Me.BtnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.[Zoom]
        Me.BtnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnExcel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnExcel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExcel.Location = New System.Drawing.Point(107, 4)
        Me.BtnExcel.Name = "BtnExcel"
        Me.BtnExcel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnExcel.Size = New System.Drawing.Size(15, 29)
        Me.BtnExcel.TabIndex = 9
        Me.BtnExcel.Text = "Excel"
        Me.BtnExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExcel.UseVisualStyleBackColor = False
        '
        'ChkOnClickGotoFamily
        '
        Me.ChkOnClickGotoFamily.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkOnClickGotoFamily.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkOnClickGotoFamily.Location = New System.Drawing.Point(129, 4)
        Me.ChkOnClickGotoFamily.Name = "ChkOnClickGotoFamily"
        Me.ChkOnClickGotoFamily.Size = New System.Drawing.Size(26, 29)
        Me.ChkOnClickGotoFamily.TabIndex = 5
        Me.ChkOnClickGotoFamily.Text = "בלחיצה הצג את המשפחה"
        Me.ChkOnClickGotoFamily.UseVisualStyleBackColor = True
        '
        'btnEngEvents
        '
        Me.btnEngEvents.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnEngEvents.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnEngEvents.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEngEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEngEvents.Location = New System.Drawing.Point(4, 4)
        Me.btnEngEvents.Name = "btnEngEvents"
        Me.btnEngEvents.Size = New System.Drawing.Size(20, 29)
        Me.btnEngEvents.TabIndex = 10
        Me.btnEngEvents.TabStop = True
        Me.btnEngEvents.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEngEvents.UseVisualStyleBackColor = False
        '
        'BtnEventNext
        '
        Me.BtnEventNext.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnEventNext.BackgroundImage = CType(resources.GetObject("BtnEventNext.BackgroundImage"), System.Drawing.Image)
        Me.BtnEventNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnEventNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEventNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnEventNext.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnEventNext.Location = New System.Drawing.Point(165, 4)
        Me.BtnEventNext.Name = "BtnEventNext"
        Me.BtnEventNext.Size = New System.Drawing.Size(13, 29)
        Me.BtnEventNext.TabIndex = 1
        Me.BtnEventNext.Text = "הבא"
        Me.BtnEventNext.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnEventNext.UseVisualStyleBackColor = False
        '
        'BtnEventPrevios
        '
        Me.BtnEventPrevios.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnEventPrevios.BackgroundImage = CType(resources.GetObject("BtnEventPrevios.BackgroundImage"), System.Drawing.Image)
        Me.BtnEventPrevios.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnEventPrevios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEventPrevios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnEventPrevios.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnEventPrevios.Location = New System.Drawing.Point(185, 4)
        Me.BtnEventPrevios.Name = "BtnEventPrevios"
        Me.BtnEventPrevios.Size = New System.Drawing.Size(13, 29)
        Me.BtnEventPrevios.TabIndex = 0
        Me.BtnEventPrevios.Text = "הקודם"
        Me.BtnEventPrevios.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnEventPrevios.UseVisualStyleBackColor = False
        '
        'BtnThisMonth
        '
        Me.BtnThisMonth.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnThisMonth.BackgroundImage = CType(resources.GetObject("BtnThisMonth.BackgroundImage"), System.Drawing.Image)
        Me.BtnThisMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.[Zoom]
        Me.BtnThisMonth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnThisMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnThisMonth.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnThisMonth.Location = New System.Drawing.Point(206, 4)
        Me.BtnThisMonth.Name = "BtnThisMonth"
        Me.BtnThisMonth.Size = New System.Drawing.Size(17, 29)
        Me.BtnThisMonth.TabIndex = 14
        Me.BtnThisMonth.Text = "החודש"
        Me.BtnThisMonth.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnThisMonth.UseVisualStyleBackColor = False
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        dataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle1
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        dataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtg.DefaultCellStyle = dataGridViewCellStyle2
        Me.dtg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtg.Location = New System.Drawing.Point(4, 112)
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        dataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.RowHeadersDefaultCellStyle = dataGridViewCellStyle3
        Me.dtg.Size = New System.Drawing.Size(227, 222)
        Me.dtg.TabIndex = 2
        '
        'TlpViewCurrentDate
        '
        Me.TlpViewCurrentDate.ColumnCount = 5
        Me.TlpViewCurrentDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpViewCurrentDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.0!))
        Me.TlpViewCurrentDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TlpViewCurrentDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.0!))
        Me.TlpViewCurrentDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpViewCurrentDate.Controls.Add(Me.lblTodayEng, 4, 0)
        Me.TlpViewCurrentDate.Controls.Add(Me.lblTodayHeb, 0, 0)
        Me.TlpViewCurrentDate.Controls.Add(Me.LblCurrentEngDate, 3, 0)
        Me.TlpViewCurrentDate.Controls.Add(Me.LblCurrentHebDate, 1, 0)
        Me.TlpViewCurrentDate.Controls.Add(Me.LblEventChoose, 2, 0)
        Me.TlpViewCurrentDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpViewCurrentDate.Location = New System.Drawing.Point(4, 28)
        Me.TlpViewCurrentDate.Name = "TlpViewCurrentDate"
        Me.TlpViewCurrentDate.RowCount = 1
        Me.TlpViewCurrentDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpViewCurrentDate.Size = New System.Drawing.Size(227, 13)
        Me.TlpViewCurrentDate.TabIndex = 3
        '
        'lblTodayEng
        '
        Me.lblTodayEng.AutoSize = True
        Me.lblTodayEng.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTodayEng.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTodayEng.ForeColor = System.Drawing.Color.Blue
        Me.lblTodayEng.Location = New System.Drawing.Point(3, 0)
        Me.lblTodayEng.Name = "lblTodayEng"
        Me.lblTodayEng.Size = New System.Drawing.Size(1, 13)
        Me.lblTodayEng.TabIndex = 3
        Me.lblTodayEng.Text = "Show"
        Me.lblTodayEng.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTodayEng.Visible = False
        '
        'lblTodayHeb
        '
        Me.lblTodayHeb.AutoSize = True
        Me.lblTodayHeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTodayHeb.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTodayHeb.ForeColor = System.Drawing.Color.Blue
        Me.lblTodayHeb.Location = New System.Drawing.Point(226, 0)
        Me.lblTodayHeb.Name = "lblTodayHeb"
        Me.lblTodayHeb.Size = New System.Drawing.Size(1, 13)
        Me.lblTodayHeb.TabIndex = 2
        Me.lblTodayHeb.Text = "מציג לפי"
        Me.lblTodayHeb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTodayHeb.Visible = False
        '
        'LblCurrentEngDate
        '
        Me.LblCurrentEngDate.AutoSize = True
        Me.LblCurrentEngDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCurrentEngDate.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblCurrentEngDate.ForeColor = System.Drawing.Color.Blue
        Me.LblCurrentEngDate.Location = New System.Drawing.Point(9, 0)
        Me.LblCurrentEngDate.Name = "LblCurrentEngDate"
        Me.LblCurrentEngDate.Size = New System.Drawing.Size(64, 13)
        Me.LblCurrentEngDate.TabIndex = 1
        Me.LblCurrentEngDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCurrentHebDate
        '
        Me.LblCurrentHebDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCurrentHebDate.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblCurrentHebDate.ForeColor = System.Drawing.Color.Blue
        Me.LblCurrentHebDate.Location = New System.Drawing.Point(156, 0)
        Me.LblCurrentHebDate.Name = "LblCurrentHebDate"
        Me.LblCurrentHebDate.Size = New System.Drawing.Size(64, 13)
        Me.LblCurrentHebDate.TabIndex = 0
        Me.LblCurrentHebDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblEventChoose
        '
        Me.LblEventChoose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblEventChoose.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblEventChoose.ForeColor = System.Drawing.Color.Blue
        Me.LblEventChoose.Location = New System.Drawing.Point(79, 0)
        Me.LblEventChoose.Name = "LblEventChoose"
        Me.LblEventChoose.Size = New System.Drawing.Size(71, 13)
        Me.LblEventChoose.TabIndex = 4
        Me.LblEventChoose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpEventToday
        '
        Me.TlpEventToday.ColumnCount = 4
        Me.TlpEventToday.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpEventToday.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpEventToday.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpEventToday.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpEventToday.Controls.Add(Me.LblCurrentHebDateReal, 0, 0)
        Me.TlpEventToday.Controls.Add(Me.lblTodayHebReal, 0, 0)
        Me.TlpEventToday.Controls.Add(Me.lblTodayEngReal, 3, 0)
        Me.TlpEventToday.Controls.Add(Me.LblCurrentEngDateReal, 2, 0)
        Me.TlpEventToday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpEventToday.Location = New System.Drawing.Point(4, 4)
        Me.TlpEventToday.Name = "TlpEventToday"
        Me.TlpEventToday.RowCount = 1
        Me.TlpEventToday.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpEventToday.Size = New System.Drawing.Size(227, 17)
        Me.TlpEventToday.TabIndex = 7
        '
        'LblCurrentHebDateReal
        '
        Me.LblCurrentHebDateReal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCurrentHebDateReal.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblCurrentHebDateReal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblCurrentHebDateReal.Location = New System.Drawing.Point(117, 0)
        Me.LblCurrentHebDateReal.Name = "LblCurrentHebDateReal"
        Me.LblCurrentHebDateReal.Size = New System.Drawing.Size(62, 17)
        Me.LblCurrentHebDateReal.TabIndex = 6
        Me.LblCurrentHebDateReal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTodayHebReal
        '
        Me.lblTodayHebReal.AutoSize = True
        Me.lblTodayHebReal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTodayHebReal.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTodayHebReal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTodayHebReal.Location = New System.Drawing.Point(185, 0)
        Me.lblTodayHebReal.Name = "lblTodayHebReal"
        Me.lblTodayHebReal.Size = New System.Drawing.Size(39, 17)
        Me.lblTodayHebReal.TabIndex = 3
        Me.lblTodayHebReal.Text = "היום"
        Me.lblTodayHebReal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTodayEngReal
        '
        Me.lblTodayEngReal.AutoSize = True
        Me.lblTodayEngReal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTodayEngReal.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTodayEngReal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTodayEngReal.Location = New System.Drawing.Point(3, 0)
        Me.lblTodayEngReal.Name = "lblTodayEngReal"
        Me.lblTodayEngReal.Size = New System.Drawing.Size(40, 17)
        Me.lblTodayEngReal.TabIndex = 4
        Me.lblTodayEngReal.Text = "Today"
        Me.lblTodayEngReal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCurrentEngDateReal
        '
        Me.LblCurrentEngDateReal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCurrentEngDateReal.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblCurrentEngDateReal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblCurrentEngDateReal.Location = New System.Drawing.Point(49, 0)
        Me.LblCurrentEngDateReal.Name = "LblCurrentEngDateReal"
        Me.LblCurrentEngDateReal.Size = New System.Drawing.Size(62, 17)
        Me.LblCurrentEngDateReal.TabIndex = 5
        Me.LblCurrentEngDateReal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlBigPic
        '
        Me.PnlBigPic.Controls.Add(Me.TlpPicBig)
        Me.PnlBigPic.Location = New System.Drawing.Point(4, 13)
        Me.PnlBigPic.Name = "PnlBigPic"
        Me.PnlBigPic.Size = New System.Drawing.Size(106, 95)
        Me.PnlBigPic.TabIndex = 8
        Me.PnlBigPic.Visible = False
        '
        'TlpPicBig
        '
        Me.TlpPicBig.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpPicBig.ColumnCount = 3
        Me.TlpPicBig.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpPicBig.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpPicBig.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpPicBig.Controls.Add(Me.PicBigR, 0, 1)
        Me.TlpPicBig.Controls.Add(Me.PicBig, 1, 1)
        Me.TlpPicBig.Controls.Add(Me.PicBigL, 2, 1)
        Me.TlpPicBig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPicBig.Location = New System.Drawing.Point(0, 0)
        Me.TlpPicBig.Name = "TlpPicBig"
        Me.TlpPicBig.RowCount = 3
        Me.TlpPicBig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.5!))
        Me.TlpPicBig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 99.0!))
        Me.TlpPicBig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.5!))
        Me.TlpPicBig.Size = New System.Drawing.Size(106, 95)
        Me.TlpPicBig.TabIndex = 7
        '
        'PicBigR
        '
        Me.PicBigR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBigR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBigR.Location = New System.Drawing.Point(88, 5)
        Me.PicBigR.Name = "PicBigR"
        Me.PicBigR.Size = New System.Drawing.Size(14, 84)
        Me.PicBigR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBigR.TabIndex = 3
        Me.PicBigR.TabStop = False
        Me.PicBigR.Visible = False
        '
        'PicBig
        '
        Me.PicBig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBig.Location = New System.Drawing.Point(26, 5)
        Me.PicBig.Name = "PicBig"
        Me.PicBig.Size = New System.Drawing.Size(55, 84)
        Me.PicBig.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBig.TabIndex = 2
        Me.PicBig.TabStop = False
        '
        'PicBigL
        '
        Me.PicBigL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBigL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBigL.Location = New System.Drawing.Point(4, 5)
        Me.PicBigL.Name = "PicBigL"
        Me.PicBigL.Size = New System.Drawing.Size(15, 84)
        Me.PicBigL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBigL.TabIndex = 4
        Me.PicBigL.TabStop = False
        Me.PicBigL.Visible = False
        '
        'PnlUsePic
        '
        Me.PnlUsePic.Controls.Add(Me.TlpUserPic)
        Me.PnlUsePic.Location = New System.Drawing.Point(159, 50)
        Me.PnlUsePic.Name = "PnlUsePic"
        Me.PnlUsePic.Size = New System.Drawing.Size(230, 362)
        Me.PnlUsePic.TabIndex = 7
        Me.PnlUsePic.Visible = False
        '
        'TlpUserPic
        '
        Me.TlpUserPic.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpUserPic.ColumnCount = 1
        Me.TlpUserPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpUserPic.Controls.Add(Me.LblUserName, 0, 1)
        Me.TlpUserPic.Controls.Add(Me.PnlUserPicIn, 0, 0)
        Me.TlpUserPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpUserPic.Location = New System.Drawing.Point(0, 0)
        Me.TlpUserPic.Name = "TlpUserPic"
        Me.TlpUserPic.RowCount = 2
        Me.TlpUserPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 96.0!))
        Me.TlpUserPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.0!))
        Me.TlpUserPic.Size = New System.Drawing.Size(230, 362)
        Me.TlpUserPic.TabIndex = 0
        '
        'LblUserName
        '
        Me.LblUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUserName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblUserName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LblUserName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblUserName.Location = New System.Drawing.Point(4, 346)
        Me.LblUserName.Name = "LblUserName"
        Me.LblUserName.Size = New System.Drawing.Size(222, 15)
        Me.LblUserName.TabIndex = 1
        Me.LblUserName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlUserPicIn
        '
        Me.PnlUserPicIn.Controls.Add(Me.PicUserPic)
        Me.PnlUserPicIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlUserPicIn.Location = New System.Drawing.Point(4, 4)
        Me.PnlUserPicIn.Name = "PnlUserPicIn"
        Me.PnlUserPicIn.Size = New System.Drawing.Size(222, 338)
        Me.PnlUserPicIn.TabIndex = 2
        '
        'PicUserPic
        '
        Me.PicUserPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicUserPic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicUserPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicUserPic.Location = New System.Drawing.Point(0, 0)
        Me.PicUserPic.Name = "PicUserPic"
        Me.PicUserPic.Size = New System.Drawing.Size(222, 338)
        Me.PicUserPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicUserPic.TabIndex = 1
        Me.PicUserPic.TabStop = False
        '
        'PnlHisAndVid
        '
        Me.PnlHisAndVid.Controls.Add(Me.TlpGrosaFam)
        Me.PnlHisAndVid.Controls.Add(Me.PnlVid)
        Me.PnlHisAndVid.Controls.Add(Me.TlpHisAndVidCmd)
        Me.PnlHisAndVid.Controls.Add(Me.PnlHis)
        Me.PnlHisAndVid.Location = New System.Drawing.Point(4, 368)
        Me.PnlHisAndVid.Name = "PnlHisAndVid"
        Me.PnlHisAndVid.Size = New System.Drawing.Size(314, 224)
        Me.PnlHisAndVid.TabIndex = 5
        Me.PnlHisAndVid.Visible = False
        '
        'TlpGrosaFam
        '
        Me.TlpGrosaFam.ColumnCount = 1
        Me.TlpGrosaFam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpGrosaFam.Controls.Add(Me.BtnGrosaFamClose, 0, 1)
        Me.TlpGrosaFam.Location = New System.Drawing.Point(294, 160)
        Me.TlpGrosaFam.Name = "TlpGrosaFam"
        Me.TlpGrosaFam.RowCount = 2
        Me.TlpGrosaFam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpGrosaFam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpGrosaFam.Size = New System.Drawing.Size(17, 41)
        Me.TlpGrosaFam.TabIndex = 7
        Me.TlpGrosaFam.Visible = False
        '
        'BtnGrosaFamClose
        '
        Me.BtnGrosaFamClose.Location = New System.Drawing.Point(3, 24)
        Me.BtnGrosaFamClose.Name = "BtnGrosaFamClose"
        Me.BtnGrosaFamClose.Size = New System.Drawing.Size(11, 10)
        Me.BtnGrosaFamClose.TabIndex = 0
        Me.BtnGrosaFamClose.Text = "Button1"
        Me.BtnGrosaFamClose.UseVisualStyleBackColor = True
        '
        'PnlVid
        '
        Me.PnlVid.Controls.Add(Me.TlpVideo)
        Me.PnlVid.Location = New System.Drawing.Point(3, 12)
        Me.PnlVid.Name = "PnlVid"
        Me.PnlVid.Size = New System.Drawing.Size(220, 208)
        Me.PnlVid.TabIndex = 6
        Me.PnlVid.Visible = False
        '
        'TlpVideo
        '
        Me.TlpVideo.ColumnCount = 1
        Me.TlpVideo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpVideo.Controls.Add(Me.TlpVideoControl, 0, 1)
        Me.TlpVideo.Location = New System.Drawing.Point(10, 4)
        Me.TlpVideo.Name = "TlpVideo"
        Me.TlpVideo.RowCount = 2
        Me.TlpVideo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TlpVideo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpVideo.Size = New System.Drawing.Size(200, 200)
        Me.TlpVideo.TabIndex = 1
        '
        'TlpVideoControl
        '
        Me.TlpVideoControl.ColumnCount = 3
        Me.TlpVideoControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpVideoControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TlpVideoControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpVideoControl.Controls.Add(Me.BtnVidBig, 0, 0)
        Me.TlpVideoControl.Controls.Add(Me.lblVid, 1, 0)
        Me.TlpVideoControl.Controls.Add(Me.BtnVideoClose, 2, 0)
        Me.TlpVideoControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpVideoControl.Location = New System.Drawing.Point(3, 183)
        Me.TlpVideoControl.Name = "TlpVideoControl"
        Me.TlpVideoControl.RowCount = 1
        Me.TlpVideoControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpVideoControl.Size = New System.Drawing.Size(194, 14)
        Me.TlpVideoControl.TabIndex = 0
        '
        'BtnVidBig
        '
        Me.BtnVidBig.BackgroundImage = CType(resources.GetObject("BtnVidBig.BackgroundImage"), System.Drawing.Image)
        Me.BtnVidBig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.[Zoom]
        Me.BtnVidBig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnVidBig.Location = New System.Drawing.Point(178, 3)
        Me.BtnVidBig.Name = "BtnVidBig"
        Me.BtnVidBig.Size = New System.Drawing.Size(13, 8)
        Me.BtnVidBig.TabIndex = 8
        Me.BtnVidBig.UseVisualStyleBackColor = True
        '
        'lblVid
        '
        Me.lblVid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblVid.Location = New System.Drawing.Point(23, 0)
        Me.lblVid.Name = "lblVid"
        Me.lblVid.Size = New System.Drawing.Size(149, 14)
        Me.lblVid.TabIndex = 6
        Me.lblVid.Text = "בחר קטע מהרשימה"
        Me.lblVid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnVideoClose
        '
        Me.BtnVideoClose.BackColor = System.Drawing.Color.Red
        Me.BtnVideoClose.BackgroundImage = CType(resources.GetObject("BtnVideoClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnVideoClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.[Zoom]
        Me.BtnVideoClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnVideoClose.Location = New System.Drawing.Point(3, 3)
        Me.BtnVideoClose.Name = "BtnVideoClose"
        Me.BtnVideoClose.Size = New System.Drawing.Size(14, 8)
        Me.BtnVideoClose.TabIndex = 7
        Me.BtnVideoClose.UseVisualStyleBackColor = False
        '
        'TlpHisAndVidCmd
        '
        Me.TlpHisAndVidCmd.ColumnCount = 3
        Me.TlpHisAndVidCmd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpHisAndVidCmd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpHisAndVidCmd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpHisAndVidCmd.Controls.Add(Me.BtnHistory, 1, 1)
        Me.TlpHisAndVidCmd.Controls.Add(Me.BtnVideo, 1, 3)
        Me.TlpHisAndVidCmd.Location = New System.Drawing.Point(227, 19)
        Me.TlpHisAndVidCmd.Name = "TlpHisAndVidCmd"
        Me.TlpHisAndVidCmd.RowCount = 5
        Me.TlpHisAndVidCmd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TlpHisAndVidCmd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpHisAndVidCmd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TlpHisAndVidCmd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpHisAndVidCmd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TlpHisAndVidCmd.Size = New System.Drawing.Size(84, 122)
        Me.TlpHisAndVidCmd.TabIndex = 5
        '
        'BtnHistory
        '
        Me.BtnHistory.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnHistory.BackgroundImage = CType(resources.GetObject("BtnHistory.BackgroundImage"), System.Drawing.Image)
        Me.BtnHistory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.[Zoom]
        Me.BtnHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnHistory.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnHistory.Location = New System.Drawing.Point(24, 16)
        Me.BtnHistory.Name = "BtnHistory"
        Me.BtnHistory.Size = New System.Drawing.Size(36, 34)
        Me.BtnHistory.TabIndex = 2
        Me.BtnHistory.Text = "הסטוריה"
        Me.BtnHistory.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHistory.UseVisualStyleBackColor = False
        Me.BtnHistory.Visible = False
        '
        'BtnVideo
        '
        Me.BtnVideo.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnVideo.BackgroundImage = CType(resources.GetObject("BtnVideo.BackgroundImage"), System.Drawing.Image)
        Me.BtnVideo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.[Zoom]
        Me.BtnVideo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnVideo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnVideo.Location = New System.Drawing.Point(24, 69)
        Me.BtnVideo.Name = "BtnVideo"
        Me.BtnVideo.Size = New System.Drawing.Size(36, 34)
        Me.BtnVideo.TabIndex = 3
        Me.BtnVideo.Text = "קטעי וידאו"
        Me.BtnVideo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnVideo.UseVisualStyleBackColor = False
        Me.BtnVideo.Visible = False
        '
        'PnlHis
        '
        Me.PnlHis.Controls.Add(Me.TxtHis)
        Me.PnlHis.Location = New System.Drawing.Point(229, 150)
        Me.PnlHis.Name = "PnlHis"
        Me.PnlHis.Size = New System.Drawing.Size(59, 60)
        Me.PnlHis.TabIndex = 2
        Me.PnlHis.Visible = False
        '
        'TxtHis
        '
        Me.TxtHis.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TxtHis.Location = New System.Drawing.Point(11, 13)
        Me.TxtHis.Multiline = True
        Me.TxtHis.Name = "TxtHis"
        Me.TxtHis.Size = New System.Drawing.Size(40, 37)
        Me.TxtHis.TabIndex = 2
        Me.TxtHis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PnlCache
        '
        Me.PnlCache.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlCache.Controls.Add(Me.TlpUserList)
        Me.PnlCache.Controls.Add(Me.TlpFamilyList)
        Me.PnlCache.Location = New System.Drawing.Point(828, 6)
        Me.PnlCache.Name = "PnlCache"
        Me.PnlCache.Size = New System.Drawing.Size(183, 345)
        Me.PnlCache.TabIndex = 4
        Me.PnlCache.Visible = False
        '
        'TlpUserList
        '
        Me.TlpUserList.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpUserList.ColumnCount = 1
        Me.TlpUserList.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpUserList.Controls.Add(Me.lblUsersCache, 0, 0)
        Me.TlpUserList.Controls.Add(Me.lblUsersCacheDel, 0, 2)
        Me.TlpUserList.Controls.Add(Me.LstUsers, 0, 1)
        Me.TlpUserList.Location = New System.Drawing.Point(80, 120)
        Me.TlpUserList.Name = "TlpUserList"
        Me.TlpUserList.RowCount = 3
        Me.TlpUserList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpUserList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 84.0!))
        Me.TlpUserList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.0!))
        Me.TlpUserList.Size = New System.Drawing.Size(106, 198)
        Me.TlpUserList.TabIndex = 7
        Me.TlpUserList.Visible = False
        '
        'lblUsersCache
        '
        Me.lblUsersCache.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUsersCache.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
    End Sub

End Class
