<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFileSet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFileSet))
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel
        Me.TlpSet = New System.Windows.Forms.TableLayoutPanel
        Me.TlpCopyPic = New System.Windows.Forms.TableLayoutPanel
        Me.chkCopyPicBackup = New System.Windows.Forms.CheckBox
        Me.lblCopyPicBackup = New System.Windows.Forms.Label
        Me.TlpShowPicFolder = New System.Windows.Forms.TableLayoutPanel
        Me.LblShowPicCopyFolder = New System.Windows.Forms.Label
        Me.BtnShowFolder = New System.Windows.Forms.Button
        Me.BtnShowPicCopyFolder = New System.Windows.Forms.Button
        Me.LblShowFolder = New System.Windows.Forms.Label
        Me.TlpCount = New System.Windows.Forms.TableLayoutPanel
        Me.lblFolderSize = New System.Windows.Forms.Label
        Me.LblFilesCount = New System.Windows.Forms.Label
        Me.TlpControl = New System.Windows.Forms.TableLayoutPanel
        Me.BtnHome = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.lblError = New System.Windows.Forms.Label
        Me.TlpSpace = New System.Windows.Forms.TableLayoutPanel
        Me.lblFBFileSize = New System.Windows.Forms.Label
        Me.lblFBFileSizeTxt = New System.Windows.Forms.Label
        Me.lblCTotle = New System.Windows.Forms.Label
        Me.lblCTotleTxt = New System.Windows.Forms.Label
        Me.lblCSizeTxt = New System.Windows.Forms.Label
        Me.lblCSize = New System.Windows.Forms.Label
        Me.TlpManageWhat = New System.Windows.Forms.TableLayoutPanel
        Me.BtnMp3 = New System.Windows.Forms.RadioButton
        Me.BtnPic = New System.Windows.Forms.RadioButton
        Me.BtnVid = New System.Windows.Forms.RadioButton
        Me.TlpPath = New System.Windows.Forms.TableLayoutPanel
        Me.LblPath = New System.Windows.Forms.Label
        Me.TlpApplicationPath = New System.Windows.Forms.TableLayoutPanel
        Me.LblApplicationPath = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.TmrMessage = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TlpTop.SuspendLayout()
        Me.TlpSet.SuspendLayout()
        Me.TlpCopyPic.SuspendLayout()
        Me.TlpShowPicFolder.SuspendLayout()
        Me.TlpCount.SuspendLayout()
        Me.TlpControl.SuspendLayout()
        Me.TlpSpace.SuspendLayout()
        Me.TlpManageWhat.SuspendLayout()
        Me.TlpPath.SuspendLayout()
        Me.TlpApplicationPath.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlpTop
        '
        Me.TlpTop.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.TlpSet, 0, 4)
        Me.TlpTop.Controls.Add(Me.TlpControl, 0, 0)
        Me.TlpTop.Controls.Add(Me.TlpManageWhat, 0, 2)
        Me.TlpTop.Controls.Add(Me.TlpPath, 0, 3)
        Me.TlpTop.Controls.Add(Me.TlpApplicationPath, 0, 1)
        Me.TlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTop.Location = New System.Drawing.Point(0, 0)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 5
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpTop.Size = New System.Drawing.Size(698, 533)
        Me.TlpTop.TabIndex = 0
        '
        'TlpSet
        '
        Me.TlpSet.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpSet.ColumnCount = 1
        Me.TlpSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSet.Controls.Add(Me.TlpCopyPic, 0, 1)
        Me.TlpSet.Controls.Add(Me.TlpShowPicFolder, 0, 2)
        Me.TlpSet.Controls.Add(Me.TlpCount, 0, 0)
        Me.TlpSet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSet.Location = New System.Drawing.Point(3, 253)
        Me.TlpSet.Name = "TlpSet"
        Me.TlpSet.RowCount = 5
        Me.TlpSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpSet.Size = New System.Drawing.Size(692, 277)
        Me.TlpSet.TabIndex = 6
        Me.TlpSet.Visible = False
        '
        'TlpCopyPic
        '
        Me.TlpCopyPic.ColumnCount = 2
        Me.TlpCopyPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpCopyPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpCopyPic.Controls.Add(Me.chkCopyPicBackup, 0, 0)
        Me.TlpCopyPic.Controls.Add(Me.lblCopyPicBackup, 1, 0)
        Me.TlpCopyPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpCopyPic.Location = New System.Drawing.Point(4, 45)
        Me.TlpCopyPic.Name = "TlpCopyPic"
        Me.TlpCopyPic.RowCount = 1
        Me.TlpCopyPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCopyPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TlpCopyPic.Size = New System.Drawing.Size(684, 48)
        Me.TlpCopyPic.TabIndex = 1
        '
        'chkCopyPicBackup
        '
        Me.chkCopyPicBackup.AutoSize = True
        Me.chkCopyPicBackup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkCopyPicBackup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkCopyPicBackup.Location = New System.Drawing.Point(345, 3)
        Me.chkCopyPicBackup.Name = "chkCopyPicBackup"
        Me.chkCopyPicBackup.Size = New System.Drawing.Size(336, 42)
        Me.chkCopyPicBackup.TabIndex = 0
        Me.chkCopyPicBackup.Text = "העתק תמונות לספריית FBPicturesCopy"
        Me.chkCopyPicBackup.UseVisualStyleBackColor = True
        '
        'lblCopyPicBackup
        '
        Me.lblCopyPicBackup.AutoSize = True
        Me.lblCopyPicBackup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCopyPicBackup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCopyPicBackup.Location = New System.Drawing.Point(3, 0)
        Me.lblCopyPicBackup.Name = "lblCopyPicBackup"
        Me.lblCopyPicBackup.Size = New System.Drawing.Size(336, 48)
        Me.lblCopyPicBackup.TabIndex = 1
        Me.lblCopyPicBackup.Text = "כל תמונה מועתקת לספריית FBPictures ונדחסת, כך שתיטען מהר. בנוסף התמונה מועתקת איך" & _
            " שהיא לספרייה FBPicturesCopy למטרות עריכה עתידיות"
        Me.lblCopyPicBackup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpShowPicFolder
        '
        Me.TlpShowPicFolder.ColumnCount = 6
        Me.TlpShowPicFolder.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpShowPicFolder.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpShowPicFolder.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpShowPicFolder.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpShowPicFolder.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpShowPicFolder.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpShowPicFolder.Controls.Add(Me.LblShowPicCopyFolder, 3, 0)
        Me.TlpShowPicFolder.Controls.Add(Me.BtnShowFolder, 2, 0)
        Me.TlpShowPicFolder.Controls.Add(Me.BtnShowPicCopyFolder, 4, 0)
        Me.TlpShowPicFolder.Controls.Add(Me.LblShowFolder, 1, 0)
        Me.TlpShowPicFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpShowPicFolder.Location = New System.Drawing.Point(4, 100)
        Me.TlpShowPicFolder.Name = "TlpShowPicFolder"
        Me.TlpShowPicFolder.RowCount = 1
        Me.TlpShowPicFolder.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpShowPicFolder.Size = New System.Drawing.Size(684, 75)
        Me.TlpShowPicFolder.TabIndex = 3
        '
        'LblShowPicCopyFolder
        '
        Me.LblShowPicCopyFolder.AutoSize = True
        Me.LblShowPicCopyFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblShowPicCopyFolder.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblShowPicCopyFolder.Location = New System.Drawing.Point(211, 0)
        Me.LblShowPicCopyFolder.Name = "LblShowPicCopyFolder"
        Me.LblShowPicCopyFolder.Size = New System.Drawing.Size(130, 75)
        Me.LblShowPicCopyFolder.TabIndex = 3
        Me.LblShowPicCopyFolder.Text = "ספריית תמונות שהועתקו והגודל שלהם נשמר, כך ניתן לערוך אותם בעתיד"
        Me.LblShowPicCopyFolder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnShowFolder
        '
        Me.BtnShowFolder.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnShowFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnShowFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnShowFolder.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnShowFolder.Location = New System.Drawing.Point(347, 3)
        Me.BtnShowFolder.Name = "BtnShowFolder"
        Me.BtnShowFolder.Size = New System.Drawing.Size(130, 69)
        Me.BtnShowFolder.TabIndex = 0
        Me.BtnShowFolder.Text = "הצג ספריית תמונות"
        Me.BtnShowFolder.UseVisualStyleBackColor = False
        '
        'BtnShowPicCopyFolder
        '
        Me.BtnShowPicCopyFolder.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnShowPicCopyFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnShowPicCopyFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnShowPicCopyFolder.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnShowPicCopyFolder.Location = New System.Drawing.Point(75, 3)
        Me.BtnShowPicCopyFolder.Name = "BtnShowPicCopyFolder"
        Me.BtnShowPicCopyFolder.Size = New System.Drawing.Size(130, 69)
        Me.BtnShowPicCopyFolder.TabIndex = 1
        Me.BtnShowPicCopyFolder.Text = "הצג ספריית תמונות מועתקות"
        Me.BtnShowPicCopyFolder.UseVisualStyleBackColor = False
        Me.BtnShowPicCopyFolder.Visible = False
        '
        'LblShowFolder
        '
        Me.LblShowFolder.AutoSize = True
        Me.LblShowFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblShowFolder.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblShowFolder.Location = New System.Drawing.Point(483, 0)
        Me.LblShowFolder.Name = "LblShowFolder"
        Me.LblShowFolder.Size = New System.Drawing.Size(130, 75)
        Me.LblShowFolder.TabIndex = 2
        Me.LblShowFolder.Text = "ספריית תמונות שהועתקו וכווצו, כך שישמשו את התוכנה ויטענו מהר"
        Me.LblShowFolder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpCount
        '
        Me.TlpCount.ColumnCount = 2
        Me.TlpCount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpCount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpCount.Controls.Add(Me.lblFolderSize, 0, 0)
        Me.TlpCount.Controls.Add(Me.LblFilesCount, 1, 0)
        Me.TlpCount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpCount.Location = New System.Drawing.Point(4, 4)
        Me.TlpCount.Name = "TlpCount"
        Me.TlpCount.RowCount = 1
        Me.TlpCount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TlpCount.Size = New System.Drawing.Size(684, 34)
        Me.TlpCount.TabIndex = 4
        '
        'lblFolderSize
        '
        Me.lblFolderSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFolderSize.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblFolderSize.Location = New System.Drawing.Point(345, 0)
        Me.lblFolderSize.Name = "lblFolderSize"
        Me.lblFolderSize.Size = New System.Drawing.Size(336, 34)
        Me.lblFolderSize.TabIndex = 0
        Me.lblFolderSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFilesCount
        '
        Me.LblFilesCount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblFilesCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblFilesCount.Location = New System.Drawing.Point(3, 0)
        Me.LblFilesCount.Name = "LblFilesCount"
        Me.LblFilesCount.Size = New System.Drawing.Size(336, 34)
        Me.LblFilesCount.TabIndex = 1
        Me.LblFilesCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TlpControl
        '
        Me.TlpControl.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TlpControl.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpControl.ColumnCount = 5
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.TlpControl.Controls.Add(Me.BtnHome, 4, 0)
        Me.TlpControl.Controls.Add(Me.BtnSave, 2, 0)
        Me.TlpControl.Controls.Add(Me.lblError, 1, 0)
        Me.TlpControl.Controls.Add(Me.TlpSpace, 3, 0)
        Me.TlpControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpControl.Location = New System.Drawing.Point(3, 3)
        Me.TlpControl.Name = "TlpControl"
        Me.TlpControl.RowCount = 1
        Me.TlpControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpControl.Size = New System.Drawing.Size(692, 84)
        Me.TlpControl.TabIndex = 2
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
        Me.BtnHome.Location = New System.Drawing.Point(4, 19)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Size = New System.Drawing.Size(72, 61)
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
        Me.BtnSave.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnSave.BackgroundImage = CType(resources.GetObject("BtnSave.BackgroundImage"), System.Drawing.Image)
        Me.BtnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSave.Location = New System.Drawing.Point(303, 4)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(94, 76)
        Me.BtnSave.TabIndex = 8
        Me.BtnSave.Text = "שמור"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSave.UseVisualStyleBackColor = False
        Me.BtnSave.Visible = False
        '
        'lblError
        '
        Me.lblError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblError.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblError.Location = New System.Drawing.Point(404, 1)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(213, 82)
        Me.lblError.TabIndex = 9
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpSpace
        '
        Me.TlpSpace.ColumnCount = 2
        Me.TlpSpace.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TlpSpace.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpSpace.Controls.Add(Me.lblFBFileSize, 1, 2)
        Me.TlpSpace.Controls.Add(Me.lblFBFileSizeTxt, 0, 2)
        Me.TlpSpace.Controls.Add(Me.lblCTotle, 1, 1)
        Me.TlpSpace.Controls.Add(Me.lblCTotleTxt, 0, 1)
        Me.TlpSpace.Controls.Add(Me.lblCSizeTxt, 0, 0)
        Me.TlpSpace.Controls.Add(Me.lblCSize, 1, 0)
        Me.TlpSpace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSpace.Location = New System.Drawing.Point(83, 4)
        Me.TlpSpace.Name = "TlpSpace"
        Me.TlpSpace.RowCount = 3
        Me.TlpSpace.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpSpace.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpSpace.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpSpace.Size = New System.Drawing.Size(213, 76)
        Me.TlpSpace.TabIndex = 10
        '
        'lblFBFileSize
        '
        Me.lblFBFileSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFBFileSize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblFBFileSize.Location = New System.Drawing.Point(3, 50)
        Me.lblFBFileSize.Name = "lblFBFileSize"
        Me.lblFBFileSize.Size = New System.Drawing.Size(58, 26)
        Me.lblFBFileSize.TabIndex = 5
        Me.lblFBFileSize.Text = "50M"
        Me.lblFBFileSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFBFileSizeTxt
        '
        Me.lblFBFileSizeTxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFBFileSizeTxt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblFBFileSizeTxt.Location = New System.Drawing.Point(67, 50)
        Me.lblFBFileSizeTxt.Name = "lblFBFileSizeTxt"
        Me.lblFBFileSizeTxt.Size = New System.Drawing.Size(143, 26)
        Me.lblFBFileSizeTxt.TabIndex = 4
        Me.lblFBFileSizeTxt.Text = "גודל ספריית התוכנה"
        Me.lblFBFileSizeTxt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCTotle
        '
        Me.lblCTotle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCTotle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCTotle.Location = New System.Drawing.Point(3, 25)
        Me.lblCTotle.Name = "lblCTotle"
        Me.lblCTotle.Size = New System.Drawing.Size(58, 25)
        Me.lblCTotle.TabIndex = 3
        Me.lblCTotle.Text = "10G"
        Me.lblCTotle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCTotleTxt
        '
        Me.lblCTotleTxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCTotleTxt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCTotleTxt.Location = New System.Drawing.Point(67, 25)
        Me.lblCTotleTxt.Name = "lblCTotleTxt"
        Me.lblCTotleTxt.Size = New System.Drawing.Size(143, 25)
        Me.lblCTotleTxt.TabIndex = 2
        Me.lblCTotleTxt.Text = "מקום פנוי בדיסק"
        Me.lblCTotleTxt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCSizeTxt
        '
        Me.lblCSizeTxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCSizeTxt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCSizeTxt.Location = New System.Drawing.Point(67, 0)
        Me.lblCSizeTxt.Name = "lblCSizeTxt"
        Me.lblCSizeTxt.Size = New System.Drawing.Size(143, 25)
        Me.lblCSizeTxt.TabIndex = 1
        Me.lblCSizeTxt.Text = "גודל דיסק"
        Me.lblCSizeTxt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCSize
        '
        Me.lblCSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCSize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCSize.Location = New System.Drawing.Point(3, 0)
        Me.lblCSize.Name = "lblCSize"
        Me.lblCSize.Size = New System.Drawing.Size(58, 25)
        Me.lblCSize.TabIndex = 0
        Me.lblCSize.Text = "10G"
        Me.lblCSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TlpManageWhat
        '
        Me.TlpManageWhat.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpManageWhat.ColumnCount = 7
        Me.TlpManageWhat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TlpManageWhat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.04762!))
        Me.TlpManageWhat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpManageWhat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.04762!))
        Me.TlpManageWhat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpManageWhat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.04762!))
        Me.TlpManageWhat.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.142857!))
        Me.TlpManageWhat.Controls.Add(Me.BtnMp3, 5, 0)
        Me.TlpManageWhat.Controls.Add(Me.BtnPic, 3, 0)
        Me.TlpManageWhat.Controls.Add(Me.BtnVid, 1, 0)
        Me.TlpManageWhat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpManageWhat.Location = New System.Drawing.Point(3, 133)
        Me.TlpManageWhat.Name = "TlpManageWhat"
        Me.TlpManageWhat.RowCount = 1
        Me.TlpManageWhat.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpManageWhat.Size = New System.Drawing.Size(692, 74)
        Me.TlpManageWhat.TabIndex = 3
        '
        'BtnMp3
        '
        Me.BtnMp3.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnMp3.AutoSize = True
        Me.BtnMp3.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnMp3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMp3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnMp3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnMp3.Location = New System.Drawing.Point(57, 4)
        Me.BtnMp3.Name = "BtnMp3"
        Me.BtnMp3.Size = New System.Drawing.Size(124, 66)
        Me.BtnMp3.TabIndex = 7
        Me.BtnMp3.TabStop = True
        Me.BtnMp3.Text = "ניהול מוסיקה"
        Me.BtnMp3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnMp3.UseVisualStyleBackColor = False
        '
        'BtnPic
        '
        Me.BtnPic.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnPic.AutoSize = True
        Me.BtnPic.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnPic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnPic.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnPic.Location = New System.Drawing.Point(286, 4)
        Me.BtnPic.Name = "BtnPic"
        Me.BtnPic.Size = New System.Drawing.Size(124, 66)
        Me.BtnPic.TabIndex = 6
        Me.BtnPic.TabStop = True
        Me.BtnPic.Text = "ניהול תמונות"
        Me.BtnPic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnPic.UseVisualStyleBackColor = False
        '
        'BtnVid
        '
        Me.BtnVid.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnVid.AutoSize = True
        Me.BtnVid.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnVid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnVid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnVid.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnVid.Location = New System.Drawing.Point(515, 4)
        Me.BtnVid.Name = "BtnVid"
        Me.BtnVid.Size = New System.Drawing.Size(124, 66)
        Me.BtnVid.TabIndex = 8
        Me.BtnVid.TabStop = True
        Me.BtnVid.Text = "ניהול וידאו"
        Me.BtnVid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnVid.UseVisualStyleBackColor = False
        '
        'TlpPath
        '
        Me.TlpPath.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpPath.ColumnCount = 3
        Me.TlpPath.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpPath.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 96.0!))
        Me.TlpPath.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpPath.Controls.Add(Me.LblPath, 1, 0)
        Me.TlpPath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPath.Location = New System.Drawing.Point(3, 213)
        Me.TlpPath.Name = "TlpPath"
        Me.TlpPath.RowCount = 1
        Me.TlpPath.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpPath.Size = New System.Drawing.Size(692, 34)
        Me.TlpPath.TabIndex = 5
        '
        'LblPath
        '
        Me.LblPath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPath.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPath.ForeColor = System.Drawing.Color.Maroon
        Me.LblPath.Location = New System.Drawing.Point(20, 1)
        Me.LblPath.Name = "LblPath"
        Me.LblPath.Size = New System.Drawing.Size(654, 32)
        Me.LblPath.TabIndex = 0
        Me.LblPath.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpApplicationPath
        '
        Me.TlpApplicationPath.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpApplicationPath.ColumnCount = 3
        Me.TlpApplicationPath.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpApplicationPath.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 96.0!))
        Me.TlpApplicationPath.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TlpApplicationPath.Controls.Add(Me.LblApplicationPath, 1, 0)
        Me.TlpApplicationPath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpApplicationPath.Location = New System.Drawing.Point(3, 93)
        Me.TlpApplicationPath.Name = "TlpApplicationPath"
        Me.TlpApplicationPath.RowCount = 1
        Me.TlpApplicationPath.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpApplicationPath.Size = New System.Drawing.Size(692, 34)
        Me.TlpApplicationPath.TabIndex = 7
        '
        'LblApplicationPath
        '
        Me.LblApplicationPath.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblApplicationPath.ForeColor = System.Drawing.Color.Maroon
        Me.LblApplicationPath.Location = New System.Drawing.Point(20, 1)
        Me.LblApplicationPath.Name = "LblApplicationPath"
        Me.LblApplicationPath.Size = New System.Drawing.Size(654, 32)
        Me.LblApplicationPath.TabIndex = 1
        Me.LblApplicationPath.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 96.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(8, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(654, 32)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TmrMessage
        '
        Me.TmrMessage.Interval = 1000
        '
        'FrmFileSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(698, 533)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FrmFileSet"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ניהול קבצים"
        Me.TlpTop.ResumeLayout(False)
        Me.TlpSet.ResumeLayout(False)
        Me.TlpCopyPic.ResumeLayout(False)
        Me.TlpCopyPic.PerformLayout()
        Me.TlpShowPicFolder.ResumeLayout(False)
        Me.TlpShowPicFolder.PerformLayout()
        Me.TlpCount.ResumeLayout(False)
        Me.TlpControl.ResumeLayout(False)
        Me.TlpSpace.ResumeLayout(False)
        Me.TlpManageWhat.ResumeLayout(False)
        Me.TlpManageWhat.PerformLayout()
        Me.TlpPath.ResumeLayout(False)
        Me.TlpApplicationPath.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpControl As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents TlpManageWhat As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpPath As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblPath As System.Windows.Forms.Label
    Friend WithEvents TlpSpace As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFBFileSize As System.Windows.Forms.Label
    Friend WithEvents lblFBFileSizeTxt As System.Windows.Forms.Label
    Friend WithEvents lblCTotle As System.Windows.Forms.Label
    Friend WithEvents lblCTotleTxt As System.Windows.Forms.Label
    Friend WithEvents lblCSizeTxt As System.Windows.Forms.Label
    Friend WithEvents lblCSize As System.Windows.Forms.Label
    Friend WithEvents BtnPic As System.Windows.Forms.RadioButton
    Friend WithEvents BtnMp3 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnVid As System.Windows.Forms.RadioButton
    Friend WithEvents TlpSet As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpCopyPic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkCopyPicBackup As System.Windows.Forms.CheckBox
    Friend WithEvents lblCopyPicBackup As System.Windows.Forms.Label
    Friend WithEvents TlpShowPicFolder As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblShowPicCopyFolder As System.Windows.Forms.Label
    Friend WithEvents BtnShowFolder As System.Windows.Forms.Button
    Friend WithEvents BtnShowPicCopyFolder As System.Windows.Forms.Button
    Friend WithEvents LblShowFolder As System.Windows.Forms.Label
    Friend WithEvents TlpApplicationPath As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblApplicationPath As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TmrMessage As System.Windows.Forms.Timer
    Friend WithEvents TlpCount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFolderSize As System.Windows.Forms.Label
    Friend WithEvents LblFilesCount As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
