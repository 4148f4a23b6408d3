<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel
        Me.TlpDeploy = New System.Windows.Forms.TableLayoutPanel
        Me.BtnClose = New System.Windows.Forms.Button
        Me.lblDeployUserStr = New System.Windows.Forms.Label
        Me.lblDep = New System.Windows.Forms.Label
        Me.lblDeployUserCreditStr = New System.Windows.Forms.Label
        Me.lblDeployUserCredit2Str = New System.Windows.Forms.Label
        Me.TlpWelcome = New System.Windows.Forms.TableLayoutPanel
        Me.lblWelcomeStr = New System.Windows.Forms.Label
        Me.lblWelcomeStr2 = New System.Windows.Forms.Label
        Me.TlpPic = New System.Windows.Forms.TableLayoutPanel
        Me.PicStartDeploy = New System.Windows.Forms.PictureBox
        Me.TlpDown = New System.Windows.Forms.TableLayoutPanel
        Me.lblExplain = New System.Windows.Forms.Label
        Me.TlpBtn = New System.Windows.Forms.TableLayoutPanel
        Me.BtnInstall = New System.Windows.Forms.Button
        Me.BtnUpdate = New System.Windows.Forms.Button
        Me.BtnRun = New System.Windows.Forms.Button
        Me.lblRun = New System.Windows.Forms.Label
        Me.lblInstall = New System.Windows.Forms.Label
        Me.lblUpdate = New System.Windows.Forms.Label
        Me.TlpTop.SuspendLayout()
        Me.TlpDeploy.SuspendLayout()
        Me.TlpWelcome.SuspendLayout()
        Me.TlpPic.SuspendLayout()
        CType(Me.PicStartDeploy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpDown.SuspendLayout()
        Me.TlpBtn.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlpTop
        '
        Me.TlpTop.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.TlpDeploy, 0, 0)
        Me.TlpTop.Controls.Add(Me.TlpWelcome, 0, 1)
        Me.TlpTop.Controls.Add(Me.TlpPic, 0, 2)
        Me.TlpTop.Controls.Add(Me.TlpDown, 0, 3)
        Me.TlpTop.Location = New System.Drawing.Point(8, 7)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 4
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 27.0!))
        Me.TlpTop.Size = New System.Drawing.Size(529, 747)
        Me.TlpTop.TabIndex = 0
        '
        'TlpDeploy
        '
        Me.TlpDeploy.ColumnCount = 3
        Me.TlpDeploy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpDeploy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpDeploy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpDeploy.Controls.Add(Me.BtnClose, 2, 0)
        Me.TlpDeploy.Controls.Add(Me.lblDeployUserStr, 1, 0)
        Me.TlpDeploy.Controls.Add(Me.lblDep, 0, 0)
        Me.TlpDeploy.Controls.Add(Me.lblDeployUserCreditStr, 1, 1)
        Me.TlpDeploy.Controls.Add(Me.lblDeployUserCredit2Str, 1, 2)
        Me.TlpDeploy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDeploy.Location = New System.Drawing.Point(4, 4)
        Me.TlpDeploy.Name = "TlpDeploy"
        Me.TlpDeploy.RowCount = 3
        Me.TlpDeploy.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpDeploy.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpDeploy.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpDeploy.Size = New System.Drawing.Size(521, 105)
        Me.TlpDeploy.TabIndex = 0
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClose.Location = New System.Drawing.Point(3, 3)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(106, 46)
        Me.BtnClose.TabIndex = 2
        Me.BtnClose.Text = "End"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'lblDeployUserStr
        '
        Me.lblDeployUserStr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeployUserStr.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDeployUserStr.Location = New System.Drawing.Point(134, 0)
        Me.lblDeployUserStr.Name = "lblDeployUserStr"
        Me.lblDeployUserStr.Size = New System.Drawing.Size(254, 52)
        Me.lblDeployUserStr.TabIndex = 4
        Me.lblDeployUserStr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDep
        '
        Me.lblDep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDep.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDep.Location = New System.Drawing.Point(394, 0)
        Me.lblDep.Name = "lblDep"
        Me.lblDep.Size = New System.Drawing.Size(124, 52)
        Me.lblDep.TabIndex = 3
        Me.lblDep.Text = "מופץ על ידי:"
        Me.lblDep.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDeployUserCreditStr
        '
        Me.lblDeployUserCreditStr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeployUserCreditStr.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDeployUserCreditStr.Location = New System.Drawing.Point(134, 52)
        Me.lblDeployUserCreditStr.Name = "lblDeployUserCreditStr"
        Me.lblDeployUserCreditStr.Size = New System.Drawing.Size(254, 26)
        Me.lblDeployUserCreditStr.TabIndex = 5
        Me.lblDeployUserCreditStr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeployUserCredit2Str
        '
        Me.lblDeployUserCredit2Str.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeployUserCredit2Str.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDeployUserCredit2Str.Location = New System.Drawing.Point(134, 78)
        Me.lblDeployUserCredit2Str.Name = "lblDeployUserCredit2Str"
        Me.lblDeployUserCredit2Str.Size = New System.Drawing.Size(254, 27)
        Me.lblDeployUserCredit2Str.TabIndex = 6
        Me.lblDeployUserCredit2Str.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpWelcome
        '
        Me.TlpWelcome.ColumnCount = 1
        Me.TlpWelcome.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpWelcome.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpWelcome.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpWelcome.Controls.Add(Me.lblWelcomeStr, 0, 0)
        Me.TlpWelcome.Controls.Add(Me.lblWelcomeStr2, 0, 1)
        Me.TlpWelcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpWelcome.Location = New System.Drawing.Point(4, 116)
        Me.TlpWelcome.Name = "TlpWelcome"
        Me.TlpWelcome.RowCount = 2
        Me.TlpWelcome.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpWelcome.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpWelcome.Size = New System.Drawing.Size(521, 90)
        Me.TlpWelcome.TabIndex = 1
        '
        'lblWelcomeStr
        '
        Me.lblWelcomeStr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWelcomeStr.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblWelcomeStr.Location = New System.Drawing.Point(3, 0)
        Me.lblWelcomeStr.Name = "lblWelcomeStr"
        Me.lblWelcomeStr.Size = New System.Drawing.Size(515, 45)
        Me.lblWelcomeStr.TabIndex = 4
        Me.lblWelcomeStr.Text = "ברוכים הבאים"
        Me.lblWelcomeStr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWelcomeStr2
        '
        Me.lblWelcomeStr2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWelcomeStr2.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblWelcomeStr2.Location = New System.Drawing.Point(3, 45)
        Me.lblWelcomeStr2.Name = "lblWelcomeStr2"
        Me.lblWelcomeStr2.Size = New System.Drawing.Size(515, 45)
        Me.lblWelcomeStr2.TabIndex = 5
        Me.lblWelcomeStr2.Text = "לתוכנת משפחה"
        Me.lblWelcomeStr2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpPic
        '
        Me.TlpPic.ColumnCount = 3
        Me.TlpPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TlpPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpPic.Controls.Add(Me.PicStartDeploy, 1, 0)
        Me.TlpPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPic.Location = New System.Drawing.Point(4, 213)
        Me.TlpPic.Name = "TlpPic"
        Me.TlpPic.RowCount = 1
        Me.TlpPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpPic.Size = New System.Drawing.Size(521, 327)
        Me.TlpPic.TabIndex = 2
        '
        'PicStartDeploy
        '
        Me.PicStartDeploy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicStartDeploy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicStartDeploy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicStartDeploy.Image = CType(resources.GetObject("PicStartDeploy.Image"), System.Drawing.Image)
        Me.PicStartDeploy.Location = New System.Drawing.Point(56, 3)
        Me.PicStartDeploy.Name = "PicStartDeploy"
        Me.PicStartDeploy.Size = New System.Drawing.Size(410, 321)
        Me.PicStartDeploy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStartDeploy.TabIndex = 0
        Me.PicStartDeploy.TabStop = False
        '
        'TlpDown
        '
        Me.TlpDown.ColumnCount = 1
        Me.TlpDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpDown.Controls.Add(Me.lblExplain, 0, 0)
        Me.TlpDown.Controls.Add(Me.TlpBtn, 0, 1)
        Me.TlpDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDown.Location = New System.Drawing.Point(4, 547)
        Me.TlpDown.Name = "TlpDown"
        Me.TlpDown.RowCount = 2
        Me.TlpDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TlpDown.Size = New System.Drawing.Size(521, 196)
        Me.TlpDown.TabIndex = 3
        '
        'lblExplain
        '
        Me.lblExplain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblExplain.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblExplain.Location = New System.Drawing.Point(3, 0)
        Me.lblExplain.Name = "lblExplain"
        Me.lblExplain.Size = New System.Drawing.Size(515, 39)
        Me.lblExplain.TabIndex = 6
        Me.lblExplain.Text = "בהפעלה ראשונה יש להתקין את התוכנה. תהליך פשוט של כחצי דקה"
        Me.lblExplain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpBtn
        '
        Me.TlpBtn.ColumnCount = 7
        Me.TlpBtn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.448276!))
        Me.TlpBtn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.73563!))
        Me.TlpBtn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.448276!))
        Me.TlpBtn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.73563!))
        Me.TlpBtn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.448276!))
        Me.TlpBtn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.73563!))
        Me.TlpBtn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.448276!))
        Me.TlpBtn.Controls.Add(Me.BtnInstall, 3, 0)
        Me.TlpBtn.Controls.Add(Me.BtnUpdate, 5, 0)
        Me.TlpBtn.Controls.Add(Me.BtnRun, 1, 0)
        Me.TlpBtn.Controls.Add(Me.lblRun, 1, 1)
        Me.TlpBtn.Controls.Add(Me.lblInstall, 3, 1)
        Me.TlpBtn.Controls.Add(Me.lblUpdate, 5, 1)
        Me.TlpBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpBtn.Location = New System.Drawing.Point(3, 42)
        Me.TlpBtn.Name = "TlpBtn"
        Me.TlpBtn.RowCount = 2
        Me.TlpBtn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TlpBtn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpBtn.Size = New System.Drawing.Size(515, 151)
        Me.TlpBtn.TabIndex = 7
        '
        'BtnInstall
        '
        Me.BtnInstall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnInstall.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnInstall.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnInstall.Location = New System.Drawing.Point(190, 3)
        Me.BtnInstall.Name = "BtnInstall"
        Me.BtnInstall.Size = New System.Drawing.Size(141, 99)
        Me.BtnInstall.TabIndex = 0
        Me.BtnInstall.Text = "התקן"
        Me.BtnInstall.UseVisualStyleBackColor = True
        '
        'BtnUpdate
        '
        Me.BtnUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnUpdate.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnUpdate.Location = New System.Drawing.Point(26, 3)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(141, 99)
        Me.BtnUpdate.TabIndex = 1
        Me.BtnUpdate.Text = "עדכן"
        Me.BtnUpdate.UseVisualStyleBackColor = True
        '
        'BtnRun
        '
        Me.BtnRun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnRun.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnRun.Location = New System.Drawing.Point(354, 3)
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.Size = New System.Drawing.Size(141, 99)
        Me.BtnRun.TabIndex = 2
        Me.BtnRun.Text = "הפעל"
        Me.BtnRun.UseVisualStyleBackColor = True
        '
        'lblRun
        '
        Me.lblRun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRun.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblRun.Location = New System.Drawing.Point(354, 105)
        Me.lblRun.Name = "lblRun"
        Me.lblRun.Size = New System.Drawing.Size(141, 46)
        Me.lblRun.TabIndex = 6
        Me.lblRun.Text = "הפעל את התוכנה הקיימת"
        Me.lblRun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInstall
        '
        Me.lblInstall.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInstall.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblInstall.Location = New System.Drawing.Point(190, 105)
        Me.lblInstall.Name = "lblInstall"
        Me.lblInstall.Size = New System.Drawing.Size(141, 46)
        Me.lblInstall.TabIndex = 7
        Me.lblInstall.Text = "בהפעלה ראשונה יש להתקין את התוכנה"
        Me.lblInstall.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUpdate
        '
        Me.lblUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUpdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblUpdate.Location = New System.Drawing.Point(26, 105)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Size = New System.Drawing.Size(141, 46)
        Me.lblUpdate.TabIndex = 8
        Me.lblUpdate.Text = "רצוי לעדכן את התוכנה"
        Me.lblUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(543, 766)
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FamilyBookStart"
        Me.TlpTop.ResumeLayout(False)
        Me.TlpDeploy.ResumeLayout(False)
        Me.TlpWelcome.ResumeLayout(False)
        Me.TlpPic.ResumeLayout(False)
        CType(Me.PicStartDeploy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpDown.ResumeLayout(False)
        Me.TlpBtn.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpDeploy As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents lblDep As System.Windows.Forms.Label
    Friend WithEvents lblDeployUserStr As System.Windows.Forms.Label
    Friend WithEvents TlpWelcome As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblWelcomeStr As System.Windows.Forms.Label
    Friend WithEvents lblWelcomeStr2 As System.Windows.Forms.Label
    Friend WithEvents TlpPic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PicStartDeploy As System.Windows.Forms.PictureBox
    Friend WithEvents TlpDown As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblExplain As System.Windows.Forms.Label
    Friend WithEvents TlpBtn As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnInstall As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents BtnRun As System.Windows.Forms.Button
    Friend WithEvents lblRun As System.Windows.Forms.Label
    Friend WithEvents lblInstall As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents lblDeployUserCreditStr As System.Windows.Forms.Label
    Friend WithEvents lblDeployUserCredit2Str As System.Windows.Forms.Label

End Class
