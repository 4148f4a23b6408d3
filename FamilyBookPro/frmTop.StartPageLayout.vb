Imports System.Data.Odbc


Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTop))
        Me.lblUsersCache.Location = New System.Drawing.Point(4, 1)
        Me.lblUsersCache.Name = "lblUsersCache"
        Me.lblUsersCache.Size = New System.Drawing.Size(98, 19)
        Me.lblUsersCache.TabIndex = 8
        Me.lblUsersCache.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblUsersCacheDel.AutoSize = True
        Me.lblUsersCacheDel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUsersCacheDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblUsersCacheDel.ForeColor = System.Drawing.Color.Blue
        Me.lblUsersCacheDel.Location = New System.Drawing.Point(4, 184)
        Me.lblUsersCacheDel.Name = "lblUsersCacheDel"
        Me.lblUsersCacheDel.Size = New System.Drawing.Size(98, 13)
        Me.lblUsersCacheDel.TabIndex = 7
        Me.lblUsersCacheDel.Text = "Clear Cache"
        Me.lblUsersCacheDel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LstUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstUsers.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LstUsers.FullRowSelect = True
        Me.LstUsers.GridLines = True
        Me.LstUsers.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LstUsers.HideSelection = False
        Me.LstUsers.Location = New System.Drawing.Point(4, 24)
        Me.LstUsers.Name = "LstUsers"
        Me.LstUsers.Size = New System.Drawing.Size(98, 156)
        Me.LstUsers.TabIndex = 5
        Me.LstUsers.UseCompatibleStateImageBehavior = False
        Me.LstUsers.View = System.Windows.Forms.View.Details
        Me.TlpFamilyList.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpFamilyList.ColumnCount = 1
        Me.TlpFamilyList.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpFamilyList.Controls.Add(Me.LstFamily, 0, 1)
        Me.TlpFamilyList.Controls.Add(Me.lblFamilyCache, 0, 0)
        Me.TlpFamilyList.Controls.Add(Me.lblFamilyCacheDel, 0, 2)
        Me.TlpFamilyList.Location = New System.Drawing.Point(12, 50)
        Me.TlpFamilyList.Name = "TlpFamilyList"
        Me.TlpFamilyList.RowCount = 3
        Me.TlpFamilyList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpFamilyList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 84.0!))
        Me.TlpFamilyList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.0!))
        Me.TlpFamilyList.Size = New System.Drawing.Size(105, 223)
        Me.TlpFamilyList.TabIndex = 6
        Me.TlpFamilyList.Visible = False
        Me.LstFamily.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.LstFamily.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LstFamily.FullRowSelect = True
        Me.LstFamily.GridLines = True
        Me.LstFamily.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LstFamily.HideSelection = False
        Me.LstFamily.Location = New System.Drawing.Point(4, 26)
        Me.LstFamily.MultiSelect = False
        Me.LstFamily.Name = "LstFamily"
        Me.LstFamily.Size = New System.Drawing.Size(97, 177)
        Me.LstFamily.TabIndex = 4
        Me.LstFamily.UseCompatibleStateImageBehavior = False
        Me.LstFamily.View = System.Windows.Forms.View.Details
        Me.lblFamilyCache.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFamilyCache.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblFamilyCache.Location = New System.Drawing.Point(4, 1)
        Me.lblFamilyCache.Name = "lblFamilyCache"
        Me.lblFamilyCache.Size = New System.Drawing.Size(97, 21)
        Me.lblFamilyCache.TabIndex = 5
        Me.lblFamilyCache.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFamilyCacheDel.AutoSize = True
        Me.lblFamilyCacheDel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFamilyCacheDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblFamilyCacheDel.ForeColor = System.Drawing.Color.Blue
        Me.lblFamilyCacheDel.Location = New System.Drawing.Point(4, 207)
        Me.lblFamilyCacheDel.Name = "lblFamilyCacheDel"
        Me.lblFamilyCacheDel.Size = New System.Drawing.Size(97, 15)
        Me.lblFamilyCacheDel.TabIndex = 6
        Me.lblFamilyCacheDel.Text = "Clear Cache"
        Me.lblFamilyCacheDel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnEditFamInfo.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnEditFamInfo.BackgroundImage = CType(resources.GetObject("BtnEditFamInfo.BackgroundImage"), System.Drawing.Image)
        Me.BtnEditFamInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnEditFamInfo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnEditFamInfo.Location = New System.Drawing.Point(0, 3)
        Me.BtnEditFamInfo.Name = "BtnEditFamInfo"
        Me.BtnEditFamInfo.Size = New System.Drawing.Size(72, 31)
        Me.BtnEditFamInfo.TabIndex = 3
        Me.BtnEditFamInfo.Text = "עריכת פרטי משפחה"
        Me.BtnEditFamInfo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnEditFamInfo.UseVisualStyleBackColor = False
        Me.BtnEditFamInfo.Visible = False
        Me.PnlPicFam.Controls.Add(Me.TlpGarosFam)
        Me.PnlPicFam.Controls.Add(Me.BtnPicFam)
        Me.PnlPicFam.Controls.Add(Me.TlpPicFam)
        Me.PnlPicFam.Location = New System.Drawing.Point(-75, 43)
        Me.PnlPicFam.Name = "PnlPicFam"
        Me.PnlPicFam.Size = New System.Drawing.Size(228, 225)
        Me.PnlPicFam.TabIndex = 2
        Me.PnlPicFam.Visible = False
        Me.TlpGarosFam.ColumnCount = 1
        Me.TlpGarosFam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpGarosFam.Controls.Add(Me.BtnCloseOnlGaros, 0, 1)
        Me.TlpGarosFam.Location = New System.Drawing.Point(155, 71)
        Me.TlpGarosFam.Name = "TlpGarosFam"
        Me.TlpGarosFam.RowCount = 2
        Me.TlpGarosFam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpGarosFam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpGarosFam.Size = New System.Drawing.Size(65, 87)
        Me.TlpGarosFam.TabIndex = 2
        Me.TlpGarosFam.Visible = False
        Me.BtnCloseOnlGaros.Location = New System.Drawing.Point(45, 70)
        Me.BtnCloseOnlGaros.Name = "BtnCloseOnlGaros"
        Me.BtnCloseOnlGaros.Size = New System.Drawing.Size(17, 10)
        Me.BtnCloseOnlGaros.TabIndex = 0
        Me.BtnCloseOnlGaros.Text = "Button1"
        Me.BtnCloseOnlGaros.UseVisualStyleBackColor = True
        Me.BtnPicFam.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnPicFam.BackgroundImage = CType(resources.GetObject("BtnPicFam.BackgroundImage"), System.Drawing.Image)
        Me.BtnPicFam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnPicFam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnPicFam.Location = New System.Drawing.Point(45, -14)
        Me.BtnPicFam.Name = "BtnPicFam"
        Me.BtnPicFam.Size = New System.Drawing.Size(56, 48)
        Me.BtnPicFam.TabIndex = 1
        Me.BtnPicFam.Text = "תמונות משפחה"
        Me.BtnPicFam.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPicFam.UseVisualStyleBackColor = False
        Me.BtnPicFam.Visible = False
        Me.TlpPicFam.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpPicFam.ColumnCount = 2
        Me.TlpPicFam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TlpPicFam.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 82.0!))
        Me.TlpPicFam.Controls.Add(Me.BtnPicStartFam, 0, 1)
        Me.TlpPicFam.Controls.Add(Me.LstPicFam, 0, 0)
        Me.TlpPicFam.Controls.Add(Me.TlpPicPic, 1, 0)
        Me.TlpPicFam.Controls.Add(Me.TlpPicLbl, 1, 1)
        Me.TlpPicFam.Location = New System.Drawing.Point(3, 13)
        Me.TlpPicFam.Name = "TlpPicFam"
        Me.TlpPicFam.RowCount = 2
        Me.TlpPicFam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 89.21568!))
        Me.TlpPicFam.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.78431!))
        Me.TlpPicFam.Size = New System.Drawing.Size(150, 204)
        Me.TlpPicFam.TabIndex = 0
        Me.TlpPicFam.Visible = False
        Me.BtnPicStartFam.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnPicStartFam.BackColor = System.Drawing.Color.Green
        Me.BtnPicStartFam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnPicStartFam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPicStartFam.Location = New System.Drawing.Point(126, 184)
        Me.BtnPicStartFam.Name = "BtnPicStartFam"
        Me.BtnPicStartFam.Size = New System.Drawing.Size(20, 16)
        Me.BtnPicStartFam.TabIndex = 6
        Me.BtnPicStartFam.UseVisualStyleBackColor = False
        Me.LstPicFam.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LstPicFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstPicFam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LstPicFam.FormattingEnabled = True
        Me.LstPicFam.Location = New System.Drawing.Point(126, 4)
        Me.LstPicFam.Name = "LstPicFam"
        Me.LstPicFam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LstPicFam.Size = New System.Drawing.Size(20, 173)
        Me.LstPicFam.TabIndex = 2
        Me.TlpPicPic.ColumnCount = 3
        Me.TlpPicPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.5!))
        Me.TlpPicPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 99.0!))
        Me.TlpPicPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.5!))
        Me.TlpPicPic.Controls.Add(Me.PicPicFam, 1, 0)
        Me.TlpPicPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPicPic.Location = New System.Drawing.Point(4, 4)
        Me.TlpPicPic.Name = "TlpPicPic"
        Me.TlpPicPic.RowCount = 1
        Me.TlpPicPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpPicPic.Size = New System.Drawing.Size(115, 173)
        Me.TlpPicPic.TabIndex = 4
        Me.PicPicFam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPicFam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPicFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicPicFam.Location = New System.Drawing.Point(5, 3)
        Me.PicPicFam.Name = "PicPicFam"
        Me.PicPicFam.Size = New System.Drawing.Size(107, 167)
        Me.PicPicFam.TabIndex = 1
        Me.PicPicFam.TabStop = False
        Me.TlpPicLbl.ColumnCount = 2
        Me.TlpPicLbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TlpPicLbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpPicLbl.Controls.Add(Me.LblPicFam, 0, 0)
        Me.TlpPicLbl.Controls.Add(Me.BtnPicClose, 1, 0)
        Me.TlpPicLbl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPicLbl.Location = New System.Drawing.Point(4, 184)
        Me.TlpPicLbl.Name = "TlpPicLbl"
        Me.TlpPicLbl.RowCount = 1
        Me.TlpPicLbl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpPicLbl.Size = New System.Drawing.Size(115, 16)
        Me.TlpPicLbl.TabIndex = 5
        Me.LblPicFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPicFam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPicFam.Location = New System.Drawing.Point(15, 0)
        Me.LblPicFam.Name = "LblPicFam"
        Me.LblPicFam.Size = New System.Drawing.Size(97, 16)
        Me.LblPicFam.TabIndex = 2
        Me.LblPicFam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnPicClose.BackColor = System.Drawing.Color.LightBlue
        Me.BtnPicClose.BackgroundImage = CType(resources.GetObject("BtnPicClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnPicClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnPicClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPicClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnPicClose.Location = New System.Drawing.Point(3, 3)
        Me.BtnPicClose.Name = "BtnPicClose"
        Me.BtnPicClose.Size = New System.Drawing.Size(6, 10)
        Me.BtnPicClose.TabIndex = 3
        Me.BtnPicClose.UseVisualStyleBackColor = False
        Me.TlpStart.ColumnCount = 3
        Me.TlpStart.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpStart.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpStart.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpStart.Controls.Add(Me.TlpAbout, 0, 0)
        Me.TlpStart.Controls.Add(Me.TlpTopShape, 1, 0)
        Me.TlpStart.Location = New System.Drawing.Point(96, 6)
        Me.TlpStart.Name = "TlpStart"
        Me.TlpStart.RowCount = 1
        Me.TlpStart.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpStart.Size = New System.Drawing.Size(1014, 582)
        Me.TlpStart.TabIndex = 1
        Me.TlpAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TlpAbout.BackColor = System.Drawing.Color.SkyBlue
        Me.TlpAbout.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TlpAbout.ColumnCount = 1
        Me.TlpAbout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpAbout.Controls.Add(Me.TableLayoutPanel4, 0, 0)
        Me.TlpAbout.Controls.Add(Me.Panel1, 0, 1)
        Me.TlpAbout.Location = New System.Drawing.Point(713, 418)
        Me.TlpAbout.Name = "TlpAbout"
        Me.TlpAbout.RowCount = 2
        Me.TlpAbout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpAbout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpAbout.Size = New System.Drawing.Size(182, 161)
        Me.TlpAbout.TabIndex = 7
        Me.TlpAbout.Visible = False
        Me.TableLayoutPanel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.PicAbout, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel5, 0, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(5, 5)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(172, 56)
        Me.TableLayoutPanel4.TabIndex = 0
        Me.PicAbout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicAbout.BackgroundImage = CType(resources.GetObject("PicAbout.BackgroundImage"), System.Drawing.Image)
        Me.PicAbout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicAbout.Location = New System.Drawing.Point(3, 3)
        Me.PicAbout.Name = "PicAbout"
        Me.PicAbout.Size = New System.Drawing.Size(46, 50)
        Me.PicAbout.TabIndex = 0
        Me.PicAbout.TabStop = False
        Me.TableLayoutPanel5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.lblAbout3, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.lblAbout2, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.lblAbout1, 0, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(55, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(114, 50)
        Me.TableLayoutPanel5.TabIndex = 1
        Me.lblAbout3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAbout3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblAbout3.Location = New System.Drawing.Point(3, 32)
        Me.lblAbout3.Name = "lblAbout3"
        Me.lblAbout3.Size = New System.Drawing.Size(108, 18)
        Me.lblAbout3.TabIndex = 2
        Me.lblAbout3.Text = "FamilyBookPro"
        Me.lblAbout3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAbout2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAbout2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblAbout2.Location = New System.Drawing.Point(3, 15)
        Me.lblAbout2.Name = "lblAbout2"
        Me.lblAbout2.Size = New System.Drawing.Size(108, 17)
        Me.lblAbout2.TabIndex = 1
        Me.lblAbout2.Text = "תוכנת משפחה"
        Me.lblAbout2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAbout1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAbout1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblAbout1.Location = New System.Drawing.Point(3, 0)
        Me.lblAbout1.Name = "lblAbout1"
        Me.lblAbout1.Size = New System.Drawing.Size(108, 15)
        Me.lblAbout1.TabIndex = 0
        Me.lblAbout1.Text = "אודות"
        Me.lblAbout1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Panel1.Controls.Add(Me.lblDeployDateShow)
        Me.Panel1.Controls.Add(Me.lblVerNumberShow)
        Me.Panel1.Controls.Add(Me.lblDeployDate)
        Me.Panel1.Controls.Add(Me.lLblWedSite)
        Me.Panel1.Controls.Add(Me.lLblEmail)
        Me.Panel1.Controls.Add(Me.lblVerNumber)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 69)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(172, 87)
        Me.Panel1.TabIndex = 1
        Me.lblDeployDateShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDeployDateShow.Location = New System.Drawing.Point(6, 27)
        Me.lblDeployDateShow.Name = "lblDeployDateShow"
        Me.lblDeployDateShow.Size = New System.Drawing.Size(74, 17)
        Me.lblDeployDateShow.TabIndex = 5
        Me.lblDeployDateShow.Text = "02.01.2001"
        Me.lblVerNumberShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblVerNumberShow.Location = New System.Drawing.Point(6, 8)
        Me.lblVerNumberShow.Name = "lblVerNumberShow"
        Me.lblVerNumberShow.Size = New System.Drawing.Size(74, 17)
        Me.lblVerNumberShow.TabIndex = 4
        Me.lblVerNumberShow.Text = "1.3.1"
        Me.lblDeployDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDeployDate.Location = New System.Drawing.Point(86, 27)
        Me.lblDeployDate.Name = "lblDeployDate"
        Me.lblDeployDate.Size = New System.Drawing.Size(84, 17)
        Me.lblDeployDate.TabIndex = 3
        Me.lblDeployDate.Text = "תאריך הפצה"
        Me.lLblWedSite.Location = New System.Drawing.Point(5, 69)
        Me.lLblWedSite.Name = "lLblWedSite"
        Me.lLblWedSite.Size = New System.Drawing.Size(170, 16)
        Me.lLblWedSite.TabIndex = 2
        Me.lLblWedSite.TabStop = True
        Me.lLblWedSite.Text = "http://www.site.example"
        Me.lLblWedSite.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lLblEmail.Location = New System.Drawing.Point(3, 46)
        Me.lLblEmail.Name = "lLblEmail"
        Me.lLblEmail.Size = New System.Drawing.Size(170, 16)
        Me.lLblEmail.TabIndex = 1
        Me.lLblEmail.TabStop = True
        Me.lLblEmail.Text = "contact@mail.example"
        Me.lLblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVerNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblVerNumber.Location = New System.Drawing.Point(83, 8)
        Me.lblVerNumber.Name = "lblVerNumber"
        Me.lblVerNumber.Size = New System.Drawing.Size(87, 17)
        Me.lblVerNumber.TabIndex = 0
        Me.lblVerNumber.Text = "גירסה מספר"
        Me.TlpTopShape.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpTopShape.ColumnCount = 1
        Me.TlpTopShape.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTopShape.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpTopShape.Controls.Add(Me.TlpTop, 0, 0)
        Me.TlpTopShape.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTopShape.Location = New System.Drawing.Point(308, 3)
        Me.TlpTopShape.Name = "TlpTopShape"
        Me.TlpTopShape.RowCount = 1
        Me.TlpTopShape.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTopShape.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 575.0!))
        Me.TlpTopShape.Size = New System.Drawing.Size(399, 576)
        Me.TlpTopShape.TabIndex = 8
        Me.TlpTop.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.lblWelcome2, 0, 1)
        Me.TlpTop.Controls.Add(Me.BtnPassword, 0, 5)
        Me.TlpTop.Controls.Add(Me.lblEnterPassword, 0, 4)
        Me.TlpTop.Controls.Add(Me.lblWelcome, 0, 0)
        Me.TlpTop.Controls.Add(Me.PnlDown, 0, 7)
        Me.TlpTop.Controls.Add(Me.TlpHomePagePic, 0, 6)
        Me.TlpTop.Controls.Add(Me.TlpPassword, 0, 3)
        Me.TlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTop.Location = New System.Drawing.Point(4, 4)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 9
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.611437!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.611437!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.496071!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.013544!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.501254!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.88594!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 39.06682!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.53341!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.2800844!))
        Me.TlpTop.Size = New System.Drawing.Size(391, 568)
        Me.TlpTop.TabIndex = 7
        Me.lblWelcome2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.lblWelcome2.Font = New System.Drawing.Font("David", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblWelcome2.Location = New System.Drawing.Point(20, 43)
        Me.lblWelcome2.Name = "lblWelcome2"
        Me.lblWelcome2.Size = New System.Drawing.Size(352, 43)
        Me.lblWelcome2.TabIndex = 4
        Me.lblWelcome2.Text = "לתוכנת משפחה"
        Me.lblWelcome2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPassword.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.BtnPassword.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnPassword.BackgroundImage = CType(resources.GetObject("BtnPassword.BackgroundImage"), System.Drawing.Image)
        Me.BtnPassword.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnPassword.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnPassword.Location = New System.Drawing.Point(110, 156)
        Me.BtnPassword.Name = "BtnPassword"
        Me.BtnPassword.Size = New System.Drawing.Size(172, 72)
        Me.BtnPassword.TabIndex = 1
        Me.BtnPassword.Text = "התחל"
        Me.BtnPassword.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPassword.UseVisualStyleBackColor = False
        Me.BtnPassword.Visible = False
        Me.lblEnterPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEnterPassword.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblEnterPassword.Location = New System.Drawing.Point(3, 139)
        Me.lblEnterPassword.Name = "lblEnterPassword"
        Me.lblEnterPassword.Size = New System.Drawing.Size(385, 14)
        Me.lblEnterPassword.TabIndex = 2
        Me.lblEnterPassword.Text = "הקש סיסמא"
        Me.lblEnterPassword.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblWelcome.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.lblWelcome.Font = New System.Drawing.Font("David", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblWelcome.Location = New System.Drawing.Point(19, 0)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(353, 43)
        Me.lblWelcome.TabIndex = 3
        Me.lblWelcome.Text = "ברוכים הבאים"
        Me.lblWelcome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.PnlDown.Controls.Add(Me.TlpDownShow)
        Me.PnlDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDown.Location = New System.Drawing.Point(3, 455)
        Me.PnlDown.Name = "PnlDown"
        Me.PnlDown.Size = New System.Drawing.Size(385, 104)
        Me.PnlDown.TabIndex = 9
        Me.TlpDownShow.ColumnCount = 1
        Me.TlpDownShow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpDownShow.Controls.Add(Me.TlpDownShowCredit, 0, 1)
        Me.TlpDownShow.Controls.Add(Me.lblLicense, 0, 0)
        Me.TlpDownShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDownShow.Location = New System.Drawing.Point(0, 0)
        Me.TlpDownShow.Name = "TlpDownShow"
        Me.TlpDownShow.RowCount = 2
        Me.TlpDownShow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpDownShow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TlpDownShow.Size = New System.Drawing.Size(385, 104)
        Me.TlpDownShow.TabIndex = 17
        Me.TlpDownShowCredit.ColumnCount = 3
        Me.TlpDownShowCredit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TlpDownShowCredit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 66.0!))
        Me.TlpDownShowCredit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TlpDownShowCredit.Controls.Add(Me.BtnLicense, 2, 0)
        Me.TlpDownShowCredit.Controls.Add(Me.BtnAbout, 0, 0)
        Me.TlpDownShowCredit.Controls.Add(Me.TlpDownShow3Credit, 1, 0)
        Me.TlpDownShowCredit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDownShowCredit.Location = New System.Drawing.Point(3, 34)
        Me.TlpDownShowCredit.Name = "TlpDownShowCredit"
        Me.TlpDownShowCredit.RowCount = 1
        Me.TlpDownShowCredit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpDownShowCredit.Size = New System.Drawing.Size(379, 67)
        Me.TlpDownShowCredit.TabIndex = 0
        Me.BtnLicense.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnLicense.BackgroundImage = CType(resources.GetObject("BtnLicense.BackgroundImage"), System.Drawing.Image)
        Me.BtnLicense.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnLicense.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLicense.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnLicense.Location = New System.Drawing.Point(3, 3)
        Me.BtnLicense.Name = "BtnLicense"
        Me.BtnLicense.Size = New System.Drawing.Size(59, 61)
        Me.BtnLicense.TabIndex = 16
        Me.BtnLicense.Text = "רישיון"
        Me.BtnLicense.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnLicense.UseVisualStyleBackColor = False
        Me.BtnAbout.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnAbout.BackgroundImage = CType(resources.GetObject("BtnAbout.BackgroundImage"), System.Drawing.Image)
        Me.BtnAbout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnAbout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAbout.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnAbout.Location = New System.Drawing.Point(318, 3)
        Me.BtnAbout.Name = "BtnAbout"
        Me.BtnAbout.Size = New System.Drawing.Size(58, 61)
        Me.BtnAbout.TabIndex = 10
        Me.BtnAbout.Text = "אודות"
        Me.BtnAbout.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAbout.UseVisualStyleBackColor = False
        Me.TlpDownShow3Credit.ColumnCount = 1
        Me.TlpDownShow3Credit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpDownShow3Credit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpDownShow3Credit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpDownShow3Credit.Controls.Add(Me.lblDeployUser, 0, 0)
        Me.TlpDownShow3Credit.Controls.Add(Me.lblDeployCredit2, 0, 2)
        Me.TlpDownShow3Credit.Controls.Add(Me.lblDeployCredit, 0, 1)
        Me.TlpDownShow3Credit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDownShow3Credit.Location = New System.Drawing.Point(68, 3)
        Me.TlpDownShow3Credit.Name = "TlpDownShow3Credit"
        Me.TlpDownShow3Credit.RowCount = 3
        Me.TlpDownShow3Credit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TlpDownShow3Credit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TlpDownShow3Credit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TlpDownShow3Credit.Size = New System.Drawing.Size(244, 61)
        Me.TlpDownShow3Credit.TabIndex = 17
        Me.lblDeployUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeployUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDeployUser.Location = New System.Drawing.Point(3, 0)
        Me.lblDeployUser.Name = "lblDeployUser"
        Me.lblDeployUser.Size = New System.Drawing.Size(238, 20)
        Me.lblDeployUser.TabIndex = 11
        Me.lblDeployUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDeployCredit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeployCredit2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDeployCredit2.Location = New System.Drawing.Point(3, 40)
        Me.lblDeployCredit2.Name = "lblDeployCredit2"
        Me.lblDeployCredit2.Size = New System.Drawing.Size(238, 21)
        Me.lblDeployCredit2.TabIndex = 13
        Me.lblDeployCredit2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDeployCredit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeployCredit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDeployCredit.Location = New System.Drawing.Point(3, 20)
        Me.lblDeployCredit.Name = "lblDeployCredit"
        Me.lblDeployCredit.Size = New System.Drawing.Size(238, 20)
        Me.lblDeployCredit.TabIndex = 12
        Me.lblDeployCredit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLicense.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLicense.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblLicense.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLicense.Location = New System.Drawing.Point(3, 0)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(379, 31)
        Me.lblLicense.TabIndex = 14
        Me.lblLicense.Text = "רישיון"
        Me.lblLicense.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TlpHomePagePic.ColumnCount = 3
        Me.TlpHomePagePic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpHomePagePic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TlpHomePagePic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpHomePagePic.Controls.Add(Me.PicHomePage, 1, 0)
        Me.TlpHomePagePic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpHomePagePic.Location = New System.Drawing.Point(3, 234)
        Me.TlpHomePagePic.Name = "TlpHomePagePic"
        Me.TlpHomePagePic.RowCount = 1
        Me.TlpHomePagePic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpHomePagePic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 215.0!))
        Me.TlpHomePagePic.Size = New System.Drawing.Size(385, 215)
        Me.TlpHomePagePic.TabIndex = 10
        Me.PicHomePage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicHomePage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicHomePage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicHomePage.Location = New System.Drawing.Point(62, 3)
        Me.PicHomePage.Name = "PicHomePage"
        Me.PicHomePage.Size = New System.Drawing.Size(263, 209)
        Me.PicHomePage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHomePage.TabIndex = 9
        Me.PicHomePage.TabStop = False
        Me.TlpPassword.ColumnCount = 6
        Me.TlpPassword.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.91489!))
        Me.TlpPassword.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TlpPassword.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.91489!))
        Me.TlpPassword.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.12766!))
        Me.TlpPassword.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.91489!))
        Me.TlpPassword.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.12766!))
        Me.TlpPassword.Controls.Add(Me.ChkHol, 4, 0)
        Me.TlpPassword.Controls.Add(Me.txtPassword, 2, 0)
        Me.TlpPassword.Controls.Add(Me.BtnUserPasswordShow, 1, 0)
        Me.TlpPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPassword.Location = New System.Drawing.Point(3, 91)
        Me.TlpPassword.Name = "TlpPassword"
        Me.TlpPassword.RowCount = 1
        Me.TlpPassword.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpPassword.Size = New System.Drawing.Size(385, 45)
        Me.TlpPassword.TabIndex = 11
        Me.ChkHol.AutoSize = True
        Me.ChkHol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkHol.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkHol.Location = New System.Drawing.Point(13, 3)
        Me.ChkHol.Name = "ChkHol"
        Me.ChkHol.Size = New System.Drawing.Size(109, 39)
        Me.ChkHol.TabIndex = 7
        Me.ChkHol.Text = "היום יום חול"
        Me.ChkHol.UseVisualStyleBackColor = True
        Me.ChkHol.Visible = False
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(135, 3)
        Me.txtPassword.MaxLength = 10
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(109, 36)
        Me.txtPassword.TabIndex = 6
        Me.BtnUserPasswordShow.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.BtnUserPasswordShow.BackColor = System.Drawing.Color.LightBlue
        Me.BtnUserPasswordShow.BackgroundImage = CType(resources.GetObject("BtnUserPasswordShow.BackgroundImage"), System.Drawing.Image)
        Me.BtnUserPasswordShow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnUserPasswordShow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnUserPasswordShow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnUserPasswordShow.Location = New System.Drawing.Point(250, 12)
        Me.BtnUserPasswordShow.Name = "BtnUserPasswordShow"
        Me.BtnUserPasswordShow.Size = New System.Drawing.Size(17, 21)
        Me.BtnUserPasswordShow.TabIndex = 8
        Me.BtnUserPasswordShow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnUserPasswordShow.UseVisualStyleBackColor = False
        Me.BtnUserPasswordShow.Visible = False
        Me.tmrFamilyPic.Interval = 3000
        Me.tmrShowEvents.Interval = 4000
        Me.TmrFrmTopAction.Interval = 1000
        Me.tmrMusic.Interval = 10000
        Me.WebBrowser1.Location = New System.Drawing.Point(470, 671)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.TabIndex = 3
        Me.WebBrowser1.Visible = False
        Me.TmrCheckWork.Interval = 60000
        Me.OpenFileMap.FileName = "OpenFileMap"
        Me.BtnColorMapRestore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnColorMapRestore.Location = New System.Drawing.Point(-1, 37)
        Me.BtnColorMapRestore.Name = "BtnColorMapRestore"
        Me.BtnColorMapRestore.Size = New System.Drawing.Size(1, 21)
        Me.BtnColorMapRestore.TabIndex = 17
        Me.BtnColorMapRestore.Text = "צבע ברירת מחדל"
        Me.BtnColorMapRestore.UseVisualStyleBackColor = True
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1018, 705)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.tlpTopTop)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmTop"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " FamilyBookPro  "
        Me.tlpTopTop.ResumeLayout(False)
        Me.TplTop.ResumeLayout(False)
        Me.TplTop.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.TlpFamMove.ResumeLayout(False)
        Me.PnlNomi.ResumeLayout(False)
        CType(Me.ImgNomi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlVolume.ResumeLayout(False)
        Me.PnlVolume.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabAction.ResumeLayout(False)
        Me.PnlAction.ResumeLayout(False)
        Me.TlpAction.ResumeLayout(False)
        Me.TabView.ResumeLayout(False)
        Me.PnlView.ResumeLayout(False)
        Me.TlpView.ResumeLayout(False)
        Me.TlpScroolBar.ResumeLayout(False)
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabApps.ResumeLayout(False)
        Me.PnlApps.ResumeLayout(False)
        Me.TlpApplication.ResumeLayout(False)
        Me.TabApps2.ResumeLayout(False)
        Me.PnlApps2.ResumeLayout(False)
        Me.TlpApplication2.ResumeLayout(False)
        Me.TabEdit.ResumeLayout(False)
        Me.PnlEdit.ResumeLayout(False)
        Me.TlpEdit.ResumeLayout(False)
        Me.TabManage.ResumeLayout(False)
        Me.PnlManage.ResumeLayout(False)
        Me.TlpManage.ResumeLayout(False)
        Me.TabSettings.ResumeLayout(False)
        Me.PnlSettings.ResumeLayout(False)
        Me.TlpSettings.ResumeLayout(False)
        Me.PnlMapAction.ResumeLayout(False)
        Me.tlpMapAction.ResumeLayout(False)
        Me.tlpMapAction.PerformLayout()
        Me.PnlUnder.ResumeLayout(False)
        Me.PnlSet.ResumeLayout(False)
        Me.PnlMyFamilyApps.ResumeLayout(False)
        Me.TlpAbout2.ResumeLayout(False)
        Me.TlpMyFamilyApps.ResumeLayout(False)
        Me.PnlEvents.ResumeLayout(False)
        Me.TlpEvents.ResumeLayout(False)
        Me.tlpEventTitle.ResumeLayout(False)
        Me.TlpEventControl.ResumeLayout(False)
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpViewCurrentDate.ResumeLayout(False)
        Me.TlpViewCurrentDate.PerformLayout()
        Me.TlpEventToday.ResumeLayout(False)
        Me.TlpEventToday.PerformLayout()
        Me.PnlBigPic.ResumeLayout(False)
        Me.TlpPicBig.ResumeLayout(False)
        CType(Me.PicBigR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBigL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlUsePic.ResumeLayout(False)
        Me.TlpUserPic.ResumeLayout(False)
        Me.PnlUserPicIn.ResumeLayout(False)
        CType(Me.PicUserPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHisAndVid.ResumeLayout(False)
        Me.TlpGrosaFam.ResumeLayout(False)
        Me.PnlVid.ResumeLayout(False)
        Me.TlpVideo.ResumeLayout(False)
        Me.TlpVideoControl.ResumeLayout(False)
        Me.TlpHisAndVidCmd.ResumeLayout(False)
        Me.PnlHis.ResumeLayout(False)
        Me.PnlHis.PerformLayout()
        Me.PnlCache.ResumeLayout(False)
        Me.TlpUserList.ResumeLayout(False)
        Me.TlpUserList.PerformLayout()
        Me.TlpFamilyList.ResumeLayout(False)
        Me.TlpFamilyList.PerformLayout()
        Me.PnlPicFam.ResumeLayout(False)
        Me.TlpGarosFam.ResumeLayout(False)
        Me.TlpPicFam.ResumeLayout(False)
        Me.TlpPicPic.ResumeLayout(False)
        CType(Me.PicPicFam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpPicLbl.ResumeLayout(False)
        Me.TlpStart.ResumeLayout(False)
        Me.TlpAbout.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        CType(Me.PicAbout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TlpTopShape.ResumeLayout(False)
        Me.TlpTop.ResumeLayout(False)
        Me.PnlDown.ResumeLayout(False)
        Me.TlpDownShow.ResumeLayout(False)
        Me.TlpDownShowCredit.ResumeLayout(False)
        Me.TlpDownShow3Credit.ResumeLayout(False)
        Me.TlpHomePagePic.ResumeLayout(False)
        CType(Me.PicHomePage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpPassword.ResumeLayout(False)
        Me.TlpPassword.PerformLayout()
        Me.ResumeLayout(False)

    End Sub


End Class
