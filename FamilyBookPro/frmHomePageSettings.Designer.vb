<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHomePageSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHomePageSettings))
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpUpper = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnHome = New System.Windows.Forms.Button()
        Me.BtnSaveOrEdit = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.TlpWellcome = New System.Windows.Forms.TableLayoutPanel()
        Me.txtWellcome2 = New System.Windows.Forms.TextBox()
        Me.LblWellcome = New System.Windows.Forms.Label()
        Me.txtWellcome1 = New System.Windows.Forms.TextBox()
        Me.TlpPic = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPicShow = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnChooseStartupFam = New System.Windows.Forms.Button()
        Me.lblPicStart = New System.Windows.Forms.Label()
        Me.TlpCredit = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCredit = New System.Windows.Forms.Label()
        Me.txtDeployUser = New System.Windows.Forms.TextBox()
        Me.txtUserCredit = New System.Windows.Forms.TextBox()
        Me.txtUserCredit2 = New System.Windows.Forms.TextBox()
        Me.TmrMessage = New System.Windows.Forms.Timer(Me.components)
        Me.OpnFiles = New System.Windows.Forms.OpenFileDialog()
        Me.TlpTop.SuspendLayout()
        Me.TlpUpper.SuspendLayout()
        Me.TlpWellcome.SuspendLayout()
        Me.TlpPic.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpCredit.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlpTop
        '
        Me.TlpTop.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.TlpUpper, 0, 0)
        Me.TlpTop.Controls.Add(Me.TlpWellcome, 0, 1)
        Me.TlpTop.Controls.Add(Me.TlpPic, 0, 2)
        Me.TlpTop.Controls.Add(Me.TlpCredit, 0, 3)
        Me.TlpTop.Location = New System.Drawing.Point(0, 0)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 4
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpTop.Size = New System.Drawing.Size(284, 443)
        Me.TlpTop.TabIndex = 0
        '
        'TlpUpper
        '
        Me.TlpUpper.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TlpUpper.ColumnCount = 4
        Me.TlpUpper.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpUpper.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.9!))
        Me.TlpUpper.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpUpper.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.1!))
        Me.TlpUpper.Controls.Add(Me.BtnHome, 0, 0)
        Me.TlpUpper.Controls.Add(Me.BtnSaveOrEdit, 2, 0)
        Me.TlpUpper.Controls.Add(Me.lblMessage, 1, 0)
        Me.TlpUpper.Location = New System.Drawing.Point(3, 3)
        Me.TlpUpper.Name = "TlpUpper"
        Me.TlpUpper.RowCount = 1
        Me.TlpUpper.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpUpper.Size = New System.Drawing.Size(278, 64)
        Me.TlpUpper.TabIndex = 0
        '
        'BtnHome
        '
        Me.BtnHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHome.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnHome.BackgroundImage = CType(resources.GetObject("BtnHome.BackgroundImage"), System.Drawing.Image)
        Me.BtnHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHome.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnHome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHome.Location = New System.Drawing.Point(211, 3)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Size = New System.Drawing.Size(64, 58)
        Me.BtnHome.TabIndex = 6
        Me.BtnHome.Text = "Home"
        Me.BtnHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHome.UseVisualStyleBackColor = False
        '
        'BtnSaveOrEdit
        '
        Me.BtnSaveOrEdit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BtnSaveOrEdit.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnSaveOrEdit.BackgroundImage = CType(resources.GetObject("BtnSaveOrEdit.BackgroundImage"), System.Drawing.Image)
        Me.BtnSaveOrEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSaveOrEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSaveOrEdit.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSaveOrEdit.Location = New System.Drawing.Point(4, 3)
        Me.BtnSaveOrEdit.Name = "BtnSaveOrEdit"
        Me.BtnSaveOrEdit.Size = New System.Drawing.Size(98, 58)
        Me.BtnSaveOrEdit.TabIndex = 8
        Me.BtnSaveOrEdit.Text = "עדכון"
        Me.BtnSaveOrEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSaveOrEdit.UseVisualStyleBackColor = False
        Me.BtnSaveOrEdit.Visible = False
        '
        'lblMessage
        '
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(108, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(97, 64)
        Me.lblMessage.TabIndex = 9
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpWellcome
        '
        Me.TlpWellcome.ColumnCount = 1
        Me.TlpWellcome.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpWellcome.Controls.Add(Me.txtWellcome2, 0, 2)
        Me.TlpWellcome.Controls.Add(Me.LblWellcome, 0, 0)
        Me.TlpWellcome.Controls.Add(Me.txtWellcome1, 0, 1)
        Me.TlpWellcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpWellcome.Location = New System.Drawing.Point(3, 73)
        Me.TlpWellcome.Name = "TlpWellcome"
        Me.TlpWellcome.RowCount = 3
        Me.TlpWellcome.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 24.0!))
        Me.TlpWellcome.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 38.0!))
        Me.TlpWellcome.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 38.0!))
        Me.TlpWellcome.Size = New System.Drawing.Size(278, 105)
        Me.TlpWellcome.TabIndex = 1
        '
        'txtWellcome2
        '
        Me.txtWellcome2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtWellcome2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtWellcome2.Location = New System.Drawing.Point(3, 67)
        Me.txtWellcome2.Name = "txtWellcome2"
        Me.txtWellcome2.Size = New System.Drawing.Size(272, 26)
        Me.txtWellcome2.TabIndex = 2
        '
        'LblWellcome
        '
        Me.LblWellcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblWellcome.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWellcome.Location = New System.Drawing.Point(3, 0)
        Me.LblWellcome.Name = "LblWellcome"
        Me.LblWellcome.Size = New System.Drawing.Size(272, 25)
        Me.LblWellcome.TabIndex = 0
        Me.LblWellcome.Text = "נוסח של כותרת עליונה"
        Me.LblWellcome.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtWellcome1
        '
        Me.txtWellcome1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtWellcome1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtWellcome1.Location = New System.Drawing.Point(3, 28)
        Me.txtWellcome1.Name = "txtWellcome1"
        Me.txtWellcome1.Size = New System.Drawing.Size(272, 26)
        Me.txtWellcome1.TabIndex = 1
        '
        'TlpPic
        '
        Me.TlpPic.ColumnCount = 2
        Me.TlpPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpPic.Controls.Add(Me.lblPicShow, 0, 0)
        Me.TlpPic.Controls.Add(Me.PictureBox1, 1, 1)
        Me.TlpPic.Controls.Add(Me.BtnChooseStartupFam, 0, 1)
        Me.TlpPic.Controls.Add(Me.lblPicStart, 1, 0)
        Me.TlpPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPic.Location = New System.Drawing.Point(3, 184)
        Me.TlpPic.Name = "TlpPic"
        Me.TlpPic.RowCount = 2
        Me.TlpPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.TlpPic.Size = New System.Drawing.Size(278, 105)
        Me.TlpPic.TabIndex = 2
        '
        'lblPicShow
        '
        Me.lblPicShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPicShow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPicShow.Location = New System.Drawing.Point(115, 0)
        Me.lblPicShow.Name = "lblPicShow"
        Me.lblPicShow.Size = New System.Drawing.Size(160, 26)
        Me.lblPicShow.TabIndex = 1
        Me.lblPicShow.Text = "תמונה שתוצג בהתחלה"
        Me.lblPicShow.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(3, 29)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(106, 73)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'BtnChooseStartupFam
        '
        Me.BtnChooseStartupFam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnChooseStartupFam.BackColor = System.Drawing.Color.LightBlue
        Me.BtnChooseStartupFam.BackgroundImage = CType(resources.GetObject("BtnChooseStartupFam.BackgroundImage"), System.Drawing.Image)
        Me.BtnChooseStartupFam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnChooseStartupFam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnChooseStartupFam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnChooseStartupFam.Location = New System.Drawing.Point(115, 47)
        Me.BtnChooseStartupFam.Name = "BtnChooseStartupFam"
        Me.BtnChooseStartupFam.Size = New System.Drawing.Size(70, 55)
        Me.BtnChooseStartupFam.TabIndex = 3
        Me.BtnChooseStartupFam.Text = "החלף"
        Me.BtnChooseStartupFam.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnChooseStartupFam.UseVisualStyleBackColor = False
        '
        'lblPicStart
        '
        Me.lblPicStart.Location = New System.Drawing.Point(23, 0)
        Me.lblPicStart.Name = "lblPicStart"
        Me.lblPicStart.Size = New System.Drawing.Size(86, 18)
        Me.lblPicStart.TabIndex = 4
        Me.lblPicStart.Visible = False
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
        Me.TlpCredit.Location = New System.Drawing.Point(3, 295)
        Me.TlpCredit.Name = "TlpCredit"
        Me.TlpCredit.RowCount = 4
        Me.TlpCredit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.25316!))
        Me.TlpCredit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.58228!))
        Me.TlpCredit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.58228!))
        Me.TlpCredit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.58228!))
        Me.TlpCredit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpCredit.Size = New System.Drawing.Size(278, 145)
        Me.TlpCredit.TabIndex = 3
        '
        'lblCredit
        '
        Me.lblCredit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCredit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCredit.Location = New System.Drawing.Point(3, 0)
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Size = New System.Drawing.Size(272, 29)
        Me.lblCredit.TabIndex = 1
        Me.lblCredit.Text = "נוסח קרידיט למקים האילן ופרטי התקשרות"
        Me.lblCredit.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtDeployUser
        '
        Me.txtDeployUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDeployUser.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtDeployUser.Location = New System.Drawing.Point(3, 32)
        Me.txtDeployUser.Name = "txtDeployUser"
        Me.txtDeployUser.Size = New System.Drawing.Size(272, 26)
        Me.txtDeployUser.TabIndex = 2
        '
        'txtUserCredit
        '
        Me.txtUserCredit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUserCredit.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtUserCredit.Location = New System.Drawing.Point(3, 70)
        Me.txtUserCredit.Name = "txtUserCredit"
        Me.txtUserCredit.Size = New System.Drawing.Size(272, 26)
        Me.txtUserCredit.TabIndex = 3
        '
        'txtUserCredit2
        '
        Me.txtUserCredit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUserCredit2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtUserCredit2.Location = New System.Drawing.Point(3, 108)
        Me.txtUserCredit2.Name = "txtUserCredit2"
        Me.txtUserCredit2.Size = New System.Drawing.Size(272, 26)
        Me.txtUserCredit2.TabIndex = 4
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
        'frmHomePageSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(284, 443)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmHomePageSettings"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "הגדרות דף התחלה"
        Me.TlpTop.ResumeLayout(False)
        Me.TlpUpper.ResumeLayout(False)
        Me.TlpWellcome.ResumeLayout(False)
        Me.TlpWellcome.PerformLayout()
        Me.TlpPic.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpCredit.ResumeLayout(False)
        Me.TlpCredit.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpUpper As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents TlpWellcome As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblWellcome As System.Windows.Forms.Label
    Friend WithEvents txtWellcome1 As System.Windows.Forms.TextBox
    Friend WithEvents txtWellcome2 As System.Windows.Forms.TextBox
    Friend WithEvents TlpPic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpCredit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblCredit As System.Windows.Forms.Label
    Friend WithEvents txtDeployUser As System.Windows.Forms.TextBox
    Friend WithEvents txtUserCredit As System.Windows.Forms.TextBox
    Friend WithEvents txtUserCredit2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSaveOrEdit As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents TmrMessage As System.Windows.Forms.Timer
    Friend WithEvents lblPicShow As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnChooseStartupFam As System.Windows.Forms.Button
    Friend WithEvents lblPicStart As System.Windows.Forms.Label
    Friend WithEvents OpnFiles As System.Windows.Forms.OpenFileDialog
End Class
