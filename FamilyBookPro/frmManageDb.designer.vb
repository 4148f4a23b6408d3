<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManageDb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManageDb))
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpUp = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnHome = New System.Windows.Forms.Button()
        Me.TlpSettings = New System.Windows.Forms.TableLayoutPanel()
        Me.lblMissingPic = New System.Windows.Forms.Label()
        Me.TlpMissingPic = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnDelMissingPic = New System.Windows.Forms.Button()
        Me.LstMissingPic = New System.Windows.Forms.ListBox()
        Me.TlpDo = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.TlpDo2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnPicNoLink = New System.Windows.Forms.Button()
        Me.btnFamNotLinked = New System.Windows.Forms.Button()
        Me.BtnEngToHeb = New System.Windows.Forms.Button()
        Me.BtnLinkNoVid = New System.Windows.Forms.Button()
        Me.btnVidNoLink = New System.Windows.Forms.Button()
        Me.BtnLinkNoPic = New System.Windows.Forms.Button()
        Me.btnHebToEng = New System.Windows.Forms.Button()
        Me.TlpTop.SuspendLayout()
        Me.tlpUp.SuspendLayout()
        Me.TlpSettings.SuspendLayout()
        Me.TlpMissingPic.SuspendLayout()
        Me.TlpDo.SuspendLayout()
        Me.TlpDo2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlpTop
        '
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.tlpUp, 0, 0)
        Me.TlpTop.Controls.Add(Me.TlpSettings, 0, 2)
        Me.TlpTop.Controls.Add(Me.TlpDo2, 0, 1)
        Me.TlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTop.Location = New System.Drawing.Point(0, 0)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 3
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Size = New System.Drawing.Size(844, 541)
        Me.TlpTop.TabIndex = 0
        '
        'tlpUp
        '
        Me.tlpUp.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.tlpUp.ColumnCount = 3
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpUp.Controls.Add(Me.BtnHome, 2, 0)
        Me.tlpUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpUp.Location = New System.Drawing.Point(3, 3)
        Me.tlpUp.Name = "tlpUp"
        Me.tlpUp.RowCount = 1
        Me.tlpUp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpUp.Size = New System.Drawing.Size(838, 64)
        Me.tlpUp.TabIndex = 1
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
        Me.BtnHome.Size = New System.Drawing.Size(64, 58)
        Me.BtnHome.TabIndex = 8
        Me.BtnHome.Text = "Home"
        Me.BtnHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHome.UseVisualStyleBackColor = False
        '
        'TlpSettings
        '
        Me.TlpSettings.ColumnCount = 1
        Me.TlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSettings.Controls.Add(Me.lblMissingPic, 0, 0)
        Me.TlpSettings.Controls.Add(Me.TlpMissingPic, 0, 1)
        Me.TlpSettings.Controls.Add(Me.LstMissingPic, 0, 3)
        Me.TlpSettings.Controls.Add(Me.TlpDo, 0, 5)
        Me.TlpSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSettings.Location = New System.Drawing.Point(3, 163)
        Me.TlpSettings.Name = "TlpSettings"
        Me.TlpSettings.RowCount = 7
        Me.TlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpSettings.Size = New System.Drawing.Size(838, 375)
        Me.TlpSettings.TabIndex = 2
        '
        'lblMissingPic
        '
        Me.lblMissingPic.AutoSize = True
        Me.lblMissingPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMissingPic.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMissingPic.Location = New System.Drawing.Point(3, 0)
        Me.lblMissingPic.Name = "lblMissingPic"
        Me.lblMissingPic.Size = New System.Drawing.Size(832, 30)
        Me.lblMissingPic.TabIndex = 0
        Me.lblMissingPic.Text = "בדוק איזה תמונות חסרות בספריית התמונות ומחק ממאגר הנתונים"
        Me.lblMissingPic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMissingPic.Visible = False
        '
        'TlpMissingPic
        '
        Me.TlpMissingPic.ColumnCount = 3
        Me.TlpMissingPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpMissingPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TlpMissingPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpMissingPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpMissingPic.Controls.Add(Me.BtnDelMissingPic, 1, 0)
        Me.TlpMissingPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpMissingPic.Location = New System.Drawing.Point(3, 33)
        Me.TlpMissingPic.Name = "TlpMissingPic"
        Me.TlpMissingPic.RowCount = 1
        Me.TlpMissingPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpMissingPic.Size = New System.Drawing.Size(832, 61)
        Me.TlpMissingPic.TabIndex = 0
        '
        'BtnDelMissingPic
        '
        Me.BtnDelMissingPic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDelMissingPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnDelMissingPic.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnDelMissingPic.Location = New System.Drawing.Point(339, 3)
        Me.BtnDelMissingPic.Name = "BtnDelMissingPic"
        Me.BtnDelMissingPic.Size = New System.Drawing.Size(154, 55)
        Me.BtnDelMissingPic.TabIndex = 1
        Me.BtnDelMissingPic.Text = "חפש"
        Me.BtnDelMissingPic.UseVisualStyleBackColor = True
        Me.BtnDelMissingPic.Visible = False
        '
        'LstMissingPic
        '
        Me.LstMissingPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstMissingPic.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LstMissingPic.FormattingEnabled = True
        Me.LstMissingPic.ItemHeight = 19
        Me.LstMissingPic.Location = New System.Drawing.Point(3, 107)
        Me.LstMissingPic.Name = "LstMissingPic"
        Me.LstMissingPic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LstMissingPic.Size = New System.Drawing.Size(832, 175)
        Me.LstMissingPic.TabIndex = 1
        Me.LstMissingPic.Visible = False
        '
        'TlpDo
        '
        Me.TlpDo.ColumnCount = 3
        Me.TlpDo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpDo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TlpDo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpDo.Controls.Add(Me.BtnDel, 1, 0)
        Me.TlpDo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDo.Location = New System.Drawing.Point(3, 301)
        Me.TlpDo.Name = "TlpDo"
        Me.TlpDo.RowCount = 1
        Me.TlpDo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpDo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TlpDo.Size = New System.Drawing.Size(832, 61)
        Me.TlpDo.TabIndex = 2
        '
        'BtnDel
        '
        Me.BtnDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnDel.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnDel.Location = New System.Drawing.Point(339, 3)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(154, 55)
        Me.BtnDel.TabIndex = 2
        Me.BtnDel.Text = "מחק"
        Me.BtnDel.UseVisualStyleBackColor = True
        Me.BtnDel.Visible = False
        '
        'TlpDo2
        '
        Me.TlpDo2.ColumnCount = 15
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.448276!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.747127!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.28736!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.747127!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.28736!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.747127!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.28736!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TlpDo2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.448276!))
        Me.TlpDo2.Controls.Add(Me.btnPicNoLink, 1, 0)
        Me.TlpDo2.Controls.Add(Me.btnFamNotLinked, 13, 0)
        Me.TlpDo2.Controls.Add(Me.BtnEngToHeb, 9, 0)
        Me.TlpDo2.Controls.Add(Me.BtnLinkNoVid, 7, 0)
        Me.TlpDo2.Controls.Add(Me.btnVidNoLink, 5, 0)
        Me.TlpDo2.Controls.Add(Me.BtnLinkNoPic, 3, 0)
        Me.TlpDo2.Controls.Add(Me.btnHebToEng, 11, 0)
        Me.TlpDo2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDo2.Location = New System.Drawing.Point(3, 73)
        Me.TlpDo2.Name = "TlpDo2"
        Me.TlpDo2.RowCount = 1
        Me.TlpDo2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpDo2.Size = New System.Drawing.Size(838, 84)
        Me.TlpDo2.TabIndex = 3
        '
        'btnPicNoLink
        '
        Me.btnPicNoLink.BackColor = System.Drawing.Color.LightBlue
        Me.btnPicNoLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPicNoLink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPicNoLink.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnPicNoLink.Location = New System.Drawing.Point(737, 3)
        Me.btnPicNoLink.Name = "btnPicNoLink"
        Me.btnPicNoLink.Size = New System.Drawing.Size(94, 78)
        Me.btnPicNoLink.TabIndex = 9
        Me.btnPicNoLink.Text = "תמונה ללא קישור"
        Me.btnPicNoLink.UseVisualStyleBackColor = False
        '
        'btnFamNotLinked
        '
        Me.btnFamNotLinked.BackColor = System.Drawing.Color.LightBlue
        Me.btnFamNotLinked.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFamNotLinked.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFamNotLinked.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFamNotLinked.Location = New System.Drawing.Point(14, 3)
        Me.btnFamNotLinked.Name = "btnFamNotLinked"
        Me.btnFamNotLinked.Size = New System.Drawing.Size(94, 78)
        Me.btnFamNotLinked.TabIndex = 13
        Me.btnFamNotLinked.Text = "משפחה ללא קישור"
        Me.btnFamNotLinked.UseVisualStyleBackColor = False
        Me.btnFamNotLinked.Visible = False
        '
        'BtnEngToHeb
        '
        Me.BtnEngToHeb.BackColor = System.Drawing.Color.LightBlue
        Me.BtnEngToHeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEngToHeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnEngToHeb.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnEngToHeb.Location = New System.Drawing.Point(255, 3)
        Me.BtnEngToHeb.Name = "BtnEngToHeb"
        Me.BtnEngToHeb.Size = New System.Drawing.Size(94, 78)
        Me.BtnEngToHeb.TabIndex = 14
        Me.BtnEngToHeb.Text = "המר ת. לועזי לעברי"
        Me.BtnEngToHeb.UseVisualStyleBackColor = False
        Me.BtnEngToHeb.Visible = False
        '
        'BtnLinkNoVid
        '
        Me.BtnLinkNoVid.BackColor = System.Drawing.Color.LightBlue
        Me.BtnLinkNoVid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLinkNoVid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLinkNoVid.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnLinkNoVid.Location = New System.Drawing.Point(389, 3)
        Me.BtnLinkNoVid.Name = "BtnLinkNoVid"
        Me.BtnLinkNoVid.Size = New System.Drawing.Size(94, 78)
        Me.BtnLinkNoVid.TabIndex = 12
        Me.BtnLinkNoVid.Text = "קישור ללא וידאו"
        Me.BtnLinkNoVid.UseVisualStyleBackColor = False
        Me.BtnLinkNoVid.Visible = False
        '
        'btnVidNoLink
        '
        Me.btnVidNoLink.BackColor = System.Drawing.Color.LightBlue
        Me.btnVidNoLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVidNoLink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnVidNoLink.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnVidNoLink.Location = New System.Drawing.Point(496, 3)
        Me.btnVidNoLink.Name = "btnVidNoLink"
        Me.btnVidNoLink.Size = New System.Drawing.Size(94, 78)
        Me.btnVidNoLink.TabIndex = 11
        Me.btnVidNoLink.Text = "וידאו ללא קישור"
        Me.btnVidNoLink.UseVisualStyleBackColor = False
        Me.btnVidNoLink.Visible = False
        '
        'BtnLinkNoPic
        '
        Me.BtnLinkNoPic.BackColor = System.Drawing.Color.LightBlue
        Me.BtnLinkNoPic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLinkNoPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLinkNoPic.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnLinkNoPic.Location = New System.Drawing.Point(630, 3)
        Me.BtnLinkNoPic.Name = "BtnLinkNoPic"
        Me.BtnLinkNoPic.Size = New System.Drawing.Size(94, 78)
        Me.BtnLinkNoPic.TabIndex = 10
        Me.BtnLinkNoPic.Text = "קישור ללא תמונה"
        Me.BtnLinkNoPic.UseVisualStyleBackColor = False
        Me.BtnLinkNoPic.Visible = False
        '
        'btnHebToEng
        '
        Me.btnHebToEng.BackColor = System.Drawing.Color.LightBlue
        Me.btnHebToEng.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHebToEng.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnHebToEng.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnHebToEng.Location = New System.Drawing.Point(148, 3)
        Me.btnHebToEng.Name = "btnHebToEng"
        Me.btnHebToEng.Size = New System.Drawing.Size(94, 78)
        Me.btnHebToEng.TabIndex = 15
        Me.btnHebToEng.Text = "המר ת. עברי ללועזי"
        Me.btnHebToEng.UseVisualStyleBackColor = False
        Me.btnHebToEng.Visible = False
        '
        'frmManageDb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(844, 541)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmManageDb"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ניהול נתונים"
        Me.TlpTop.ResumeLayout(False)
        Me.tlpUp.ResumeLayout(False)
        Me.TlpSettings.ResumeLayout(False)
        Me.TlpSettings.PerformLayout()
        Me.TlpMissingPic.ResumeLayout(False)
        Me.TlpDo.ResumeLayout(False)
        Me.TlpDo2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpUp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents TlpSettings As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpMissingPic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblMissingPic As System.Windows.Forms.Label
    Friend WithEvents BtnDelMissingPic As System.Windows.Forms.Button
    Friend WithEvents LstMissingPic As System.Windows.Forms.ListBox
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents TlpDo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnPicNoLink As System.Windows.Forms.Button
    Friend WithEvents BtnLinkNoPic As System.Windows.Forms.Button
    Friend WithEvents btnVidNoLink As System.Windows.Forms.Button
    Friend WithEvents BtnLinkNoVid As System.Windows.Forms.Button
    Friend WithEvents BtnEngToHeb As System.Windows.Forms.Button
    Friend WithEvents btnFamNotLinked As System.Windows.Forms.Button
    Friend WithEvents TlpDo2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnHebToEng As System.Windows.Forms.Button
End Class
