Partial Class frmEditPic
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditPic))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.BtnHome = New System.Windows.Forms.Button
        Me.tlpTop = New System.Windows.Forms.TableLayoutPanel
        Me.TlpUp = New System.Windows.Forms.TableLayoutPanel
        Me.BtnAddPic = New System.Windows.Forms.Button
        Me.BtnEditPic = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.LblMessage = New System.Windows.Forms.Label
        Me.BtnDel = New System.Windows.Forms.Button
        Me.BtnDelSure = New System.Windows.Forms.Button
        Me.BtnSubbjects = New System.Windows.Forms.Button
        Me.TlpEditPic = New System.Windows.Forms.TableLayoutPanel
        Me.TlpPicEdit = New System.Windows.Forms.TableLayoutPanel
        Me.TlpPicInfo = New System.Windows.Forms.TableLayoutPanel
        Me.LblPicNameText = New System.Windows.Forms.Label
        Me.TlpPicInfoIn = New System.Windows.Forms.TableLayoutPanel
        Me.BtnLockSubject3 = New System.Windows.Forms.Button
        Me.BtnLockSubject2 = New System.Windows.Forms.Button
        Me.BtnLockSubject1 = New System.Windows.Forms.Button
        Me.BtnLockAge = New System.Windows.Forms.Button
        Me.BtnLockPeriod = New System.Windows.Forms.Button
        Me.BtnLockDate = New System.Windows.Forms.Button
        Me.BtnLockDescribe = New System.Windows.Forms.Button
        Me.TxtPicDate = New System.Windows.Forms.MaskedTextBox
        Me.LblPicTitle = New System.Windows.Forms.Label
        Me.LblPicDescribe = New System.Windows.Forms.Label
        Me.LblPicDate = New System.Windows.Forms.Label
        Me.LblPicPeriod = New System.Windows.Forms.Label
        Me.LblPicAge = New System.Windows.Forms.Label
        Me.TxtPicTitle = New System.Windows.Forms.TextBox
        Me.TxtPicDescribe = New System.Windows.Forms.TextBox
        Me.TxtPicPeriod = New System.Windows.Forms.TextBox
        Me.TxtPicAge = New System.Windows.Forms.TextBox
        Me.CmbCategory1 = New System.Windows.Forms.ComboBox
        Me.CmbCategory2 = New System.Windows.Forms.ComboBox
        Me.CmbCategory3 = New System.Windows.Forms.ComboBox
        Me.lblSubject1 = New System.Windows.Forms.Label
        Me.lblSubject2 = New System.Windows.Forms.Label
        Me.lblSubject3 = New System.Windows.Forms.Label
        Me.BtnLockTitle = New System.Windows.Forms.Button
        Me.ChkPicDef = New System.Windows.Forms.CheckBox
        Me.TlpPic = New System.Windows.Forms.TableLayoutPanel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TlpDtg = New System.Windows.Forms.TableLayoutPanel
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.TlpSearch = New System.Windows.Forms.TableLayoutPanel
        Me.TlpFind = New System.Windows.Forms.TableLayoutPanel
        Me.lblFind = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.BtnReset = New System.Windows.Forms.Button
        Me.ChkSelectAll = New System.Windows.Forms.CheckBox
        Me.OpnFiles = New System.Windows.Forms.OpenFileDialog
        Me.TmrMessage = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCmbChange = New System.Windows.Forms.Timer(Me.components)
        Me.tlpTop.SuspendLayout()
        Me.TlpUp.SuspendLayout()
        Me.TlpEditPic.SuspendLayout()
        Me.TlpPicEdit.SuspendLayout()
        Me.TlpPicInfo.SuspendLayout()
        Me.TlpPicInfoIn.SuspendLayout()
        Me.TlpPic.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpDtg.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpSearch.SuspendLayout()
        Me.TlpFind.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnHome
        '
        Me.BtnHome.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnHome.BackgroundImage = CType(resources.GetObject("BtnHome.BackgroundImage"), System.Drawing.Image)
        Me.BtnHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnHome.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnHome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHome.Location = New System.Drawing.Point(697, 3)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Size = New System.Drawing.Size(67, 63)
        Me.BtnHome.TabIndex = 7
        Me.BtnHome.Text = "Home"
        Me.BtnHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHome.UseVisualStyleBackColor = False
        '
        'tlpTop
        '
        Me.tlpTop.BackColor = System.Drawing.Color.LightSkyBlue
        Me.tlpTop.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.tlpTop.ColumnCount = 1
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTop.Controls.Add(Me.TlpUp, 0, 0)
        Me.tlpTop.Controls.Add(Me.TlpEditPic, 0, 1)
        Me.tlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTop.Location = New System.Drawing.Point(0, 0)
        Me.tlpTop.Name = "tlpTop"
        Me.tlpTop.RowCount = 2
        Me.tlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.tlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTop.Size = New System.Drawing.Size(777, 631)
        Me.tlpTop.TabIndex = 8
        '
        'TlpUp
        '
        Me.TlpUp.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TlpUp.ColumnCount = 11
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.9886968!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.63205!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.9886968!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.63205!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.990099!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.87566!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.73493!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.818485!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.818485!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.52084!))
        Me.TlpUp.Controls.Add(Me.BtnHome, 0, 0)
        Me.TlpUp.Controls.Add(Me.BtnAddPic, 2, 0)
        Me.TlpUp.Controls.Add(Me.BtnEditPic, 4, 0)
        Me.TlpUp.Controls.Add(Me.BtnSave, 10, 0)
        Me.TlpUp.Controls.Add(Me.LblMessage, 7, 0)
        Me.TlpUp.Controls.Add(Me.BtnDel, 8, 0)
        Me.TlpUp.Controls.Add(Me.BtnDelSure, 9, 0)
        Me.TlpUp.Controls.Add(Me.BtnSubbjects, 6, 0)
        Me.TlpUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpUp.Location = New System.Drawing.Point(5, 5)
        Me.TlpUp.Name = "TlpUp"
        Me.TlpUp.RowCount = 1
        Me.TlpUp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpUp.Size = New System.Drawing.Size(767, 69)
        Me.TlpUp.TabIndex = 0
        '
        'BtnAddPic
        '
        Me.BtnAddPic.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnAddPic.BackgroundImage = CType(resources.GetObject("BtnAddPic.BackgroundImage"), System.Drawing.Image)
        Me.BtnAddPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnAddPic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAddPic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnAddPic.Location = New System.Drawing.Point(562, 3)
        Me.BtnAddPic.Name = "BtnAddPic"
        Me.BtnAddPic.Size = New System.Drawing.Size(123, 63)
        Me.BtnAddPic.TabIndex = 8
        Me.BtnAddPic.Text = "הוספת תמונות"
        Me.BtnAddPic.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAddPic.UseVisualStyleBackColor = False
        '
        'BtnEditPic
        '
        Me.BtnEditPic.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnEditPic.BackgroundImage = CType(resources.GetObject("BtnEditPic.BackgroundImage"), System.Drawing.Image)
        Me.BtnEditPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnEditPic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEditPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnEditPic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnEditPic.Location = New System.Drawing.Point(427, 3)
        Me.BtnEditPic.Name = "BtnEditPic"
        Me.BtnEditPic.Size = New System.Drawing.Size(123, 63)
        Me.BtnEditPic.TabIndex = 9
        Me.BtnEditPic.Text = "עריכת תמונות"
        Me.BtnEditPic.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnEditPic.UseVisualStyleBackColor = False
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
        Me.BtnSave.Location = New System.Drawing.Point(3, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(120, 63)
        Me.BtnSave.TabIndex = 10
        Me.BtnSave.Text = "עדכון"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSave.UseVisualStyleBackColor = False
        Me.BtnSave.Visible = False
        '
        'LblMessage
        '
        Me.LblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMessage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblMessage.Location = New System.Drawing.Point(265, 0)
        Me.LblMessage.Name = "LblMessage"
        Me.LblMessage.Size = New System.Drawing.Size(75, 69)
        Me.LblMessage.TabIndex = 11
        Me.LblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnDel
        '
        Me.BtnDel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDel.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnDel.BackgroundImage = CType(resources.GetObject("BtnDel.BackgroundImage"), System.Drawing.Image)
        Me.BtnDel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnDel.Location = New System.Drawing.Point(197, 3)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(62, 63)
        Me.BtnDel.TabIndex = 12
        Me.BtnDel.Text = "מחק"
        Me.BtnDel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnDel.UseVisualStyleBackColor = False
        Me.BtnDel.Visible = False
        '
        'BtnDelSure
        '
        Me.BtnDelSure.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDelSure.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnDelSure.BackgroundImage = CType(resources.GetObject("BtnDelSure.BackgroundImage"), System.Drawing.Image)
        Me.BtnDelSure.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnDelSure.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDelSure.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnDelSure.Location = New System.Drawing.Point(129, 3)
        Me.BtnDelSure.Name = "BtnDelSure"
        Me.BtnDelSure.Size = New System.Drawing.Size(62, 63)
        Me.BtnDelSure.TabIndex = 13
        Me.BtnDelSure.Text = "אשר מחיקה"
        Me.BtnDelSure.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnDelSure.UseVisualStyleBackColor = False
        Me.BtnDelSure.Visible = False
        '
        'BtnSubbjects
        '
        Me.BtnSubbjects.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnSubbjects.BackgroundImage = CType(resources.GetObject("BtnSubbjects.BackgroundImage"), System.Drawing.Image)
        Me.BtnSubbjects.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnSubbjects.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSubbjects.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSubbjects.Location = New System.Drawing.Point(346, 3)
        Me.BtnSubbjects.Name = "BtnSubbjects"
        Me.BtnSubbjects.Size = New System.Drawing.Size(69, 63)
        Me.BtnSubbjects.TabIndex = 14
        Me.BtnSubbjects.Text = "נושאים"
        Me.BtnSubbjects.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSubbjects.UseVisualStyleBackColor = False
        '
        'TlpEditPic
        '
        Me.TlpEditPic.ColumnCount = 2
        Me.TlpEditPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.TlpEditPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TlpEditPic.Controls.Add(Me.TlpPicEdit, 1, 1)
        Me.TlpEditPic.Controls.Add(Me.TlpDtg, 0, 1)
        Me.TlpEditPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpEditPic.Location = New System.Drawing.Point(5, 82)
        Me.TlpEditPic.Name = "TlpEditPic"
        Me.TlpEditPic.RowCount = 3
        Me.TlpEditPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.026485!))
        Me.TlpEditPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 97.94704!))
        Me.TlpEditPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.026485!))
        Me.TlpEditPic.Size = New System.Drawing.Size(767, 544)
        Me.TlpEditPic.TabIndex = 1
        Me.TlpEditPic.Visible = False
        '
        'TlpPicEdit
        '
        Me.TlpPicEdit.ColumnCount = 1
        Me.TlpPicEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpPicEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpPicEdit.Controls.Add(Me.TlpPicInfo, 0, 1)
        Me.TlpPicEdit.Controls.Add(Me.TlpPic, 0, 0)
        Me.TlpPicEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPicEdit.Location = New System.Drawing.Point(3, 8)
        Me.TlpPicEdit.Name = "TlpPicEdit"
        Me.TlpPicEdit.RowCount = 2
        Me.TlpPicEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpPicEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpPicEdit.Size = New System.Drawing.Size(263, 526)
        Me.TlpPicEdit.TabIndex = 1
        '
        'TlpPicInfo
        '
        Me.TlpPicInfo.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpPicInfo.ColumnCount = 3
        Me.TlpPicInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TlpPicInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpPicInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TlpPicInfo.Controls.Add(Me.LblPicNameText, 1, 0)
        Me.TlpPicInfo.Controls.Add(Me.TlpPicInfoIn, 1, 2)
        Me.TlpPicInfo.Controls.Add(Me.ChkPicDef, 1, 1)
        Me.TlpPicInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPicInfo.Location = New System.Drawing.Point(3, 266)
        Me.TlpPicInfo.Name = "TlpPicInfo"
        Me.TlpPicInfo.RowCount = 3
        Me.TlpPicInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.345795!))
        Me.TlpPicInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.06542!))
        Me.TlpPicInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 81.58878!))
        Me.TlpPicInfo.Size = New System.Drawing.Size(257, 257)
        Me.TlpPicInfo.TabIndex = 10
        Me.TlpPicInfo.Visible = False
        '
        'LblPicNameText
        '
        Me.LblPicNameText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPicNameText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPicNameText.Location = New System.Drawing.Point(5, 1)
        Me.LblPicNameText.Name = "LblPicNameText"
        Me.LblPicNameText.Size = New System.Drawing.Size(247, 23)
        Me.LblPicNameText.TabIndex = 1
        Me.LblPicNameText.Text = "שם תמונה"
        Me.LblPicNameText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpPicInfoIn
        '
        Me.TlpPicInfoIn.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpPicInfoIn.ColumnCount = 3
        Me.TlpPicInfoIn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TlpPicInfoIn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpPicInfoIn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TlpPicInfoIn.Controls.Add(Me.BtnLockSubject3, 1, 7)
        Me.TlpPicInfoIn.Controls.Add(Me.BtnLockSubject2, 1, 6)
        Me.TlpPicInfoIn.Controls.Add(Me.BtnLockSubject1, 1, 5)
        Me.TlpPicInfoIn.Controls.Add(Me.BtnLockAge, 1, 4)
        Me.TlpPicInfoIn.Controls.Add(Me.BtnLockPeriod, 1, 3)
        Me.TlpPicInfoIn.Controls.Add(Me.BtnLockDate, 1, 2)
        Me.TlpPicInfoIn.Controls.Add(Me.BtnLockDescribe, 1, 1)
        Me.TlpPicInfoIn.Controls.Add(Me.TxtPicDate, 2, 2)
        Me.TlpPicInfoIn.Controls.Add(Me.LblPicTitle, 0, 0)
        Me.TlpPicInfoIn.Controls.Add(Me.LblPicDescribe, 0, 1)
        Me.TlpPicInfoIn.Controls.Add(Me.LblPicDate, 0, 2)
        Me.TlpPicInfoIn.Controls.Add(Me.LblPicPeriod, 0, 3)
        Me.TlpPicInfoIn.Controls.Add(Me.LblPicAge, 0, 4)
        Me.TlpPicInfoIn.Controls.Add(Me.TxtPicTitle, 2, 0)
        Me.TlpPicInfoIn.Controls.Add(Me.TxtPicDescribe, 2, 1)
        Me.TlpPicInfoIn.Controls.Add(Me.TxtPicPeriod, 2, 3)
        Me.TlpPicInfoIn.Controls.Add(Me.TxtPicAge, 2, 4)
        Me.TlpPicInfoIn.Controls.Add(Me.CmbCategory1, 2, 5)
        Me.TlpPicInfoIn.Controls.Add(Me.CmbCategory2, 2, 6)
        Me.TlpPicInfoIn.Controls.Add(Me.CmbCategory3, 2, 7)
        Me.TlpPicInfoIn.Controls.Add(Me.lblSubject1, 0, 5)
        Me.TlpPicInfoIn.Controls.Add(Me.lblSubject2, 0, 6)
        Me.TlpPicInfoIn.Controls.Add(Me.lblSubject3, 0, 7)
        Me.TlpPicInfoIn.Controls.Add(Me.BtnLockTitle, 1, 0)
        Me.TlpPicInfoIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPicInfoIn.Location = New System.Drawing.Point(5, 51)
        Me.TlpPicInfoIn.Name = "TlpPicInfoIn"
        Me.TlpPicInfoIn.RowCount = 8
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpPicInfoIn.Size = New System.Drawing.Size(247, 202)
        Me.TlpPicInfoIn.TabIndex = 0
        '
        'BtnLockSubject3
        '
        Me.BtnLockSubject3.BackgroundImage = CType(resources.GetObject("BtnLockSubject3.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockSubject3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockSubject3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockSubject3.Location = New System.Drawing.Point(139, 179)
        Me.BtnLockSubject3.Name = "BtnLockSubject3"
        Me.BtnLockSubject3.Size = New System.Drawing.Size(18, 19)
        Me.BtnLockSubject3.TabIndex = 40
        Me.BtnLockSubject3.UseVisualStyleBackColor = True
        '
        'BtnLockSubject2
        '
        Me.BtnLockSubject2.BackgroundImage = CType(resources.GetObject("BtnLockSubject2.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockSubject2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockSubject2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockSubject2.Location = New System.Drawing.Point(139, 154)
        Me.BtnLockSubject2.Name = "BtnLockSubject2"
        Me.BtnLockSubject2.Size = New System.Drawing.Size(18, 18)
        Me.BtnLockSubject2.TabIndex = 39
        Me.BtnLockSubject2.UseVisualStyleBackColor = True
        '
        'BtnLockSubject1
        '
        Me.BtnLockSubject1.BackgroundImage = CType(resources.GetObject("BtnLockSubject1.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockSubject1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockSubject1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockSubject1.Location = New System.Drawing.Point(139, 129)
        Me.BtnLockSubject1.Name = "BtnLockSubject1"
        Me.BtnLockSubject1.Size = New System.Drawing.Size(18, 18)
        Me.BtnLockSubject1.TabIndex = 38
        Me.BtnLockSubject1.UseVisualStyleBackColor = True
        '
        'BtnLockAge
        '
        Me.BtnLockAge.BackgroundImage = CType(resources.GetObject("BtnLockAge.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockAge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockAge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockAge.Location = New System.Drawing.Point(139, 104)
        Me.BtnLockAge.Name = "BtnLockAge"
        Me.BtnLockAge.Size = New System.Drawing.Size(18, 18)
        Me.BtnLockAge.TabIndex = 37
        Me.BtnLockAge.UseVisualStyleBackColor = True
        '
        'BtnLockPeriod
        '
        Me.BtnLockPeriod.BackgroundImage = CType(resources.GetObject("BtnLockPeriod.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockPeriod.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockPeriod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockPeriod.Location = New System.Drawing.Point(139, 79)
        Me.BtnLockPeriod.Name = "BtnLockPeriod"
        Me.BtnLockPeriod.Size = New System.Drawing.Size(18, 18)
        Me.BtnLockPeriod.TabIndex = 36
        Me.BtnLockPeriod.UseVisualStyleBackColor = True
        '
        'BtnLockDate
        '
        Me.BtnLockDate.BackgroundImage = CType(resources.GetObject("BtnLockDate.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockDate.Location = New System.Drawing.Point(139, 54)
        Me.BtnLockDate.Name = "BtnLockDate"
        Me.BtnLockDate.Size = New System.Drawing.Size(18, 18)
        Me.BtnLockDate.TabIndex = 35
        Me.BtnLockDate.UseVisualStyleBackColor = True
        '
        'BtnLockDescribe
        '
        Me.BtnLockDescribe.BackgroundImage = CType(resources.GetObject("BtnLockDescribe.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockDescribe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockDescribe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockDescribe.Location = New System.Drawing.Point(139, 29)
        Me.BtnLockDescribe.Name = "BtnLockDescribe"
        Me.BtnLockDescribe.Size = New System.Drawing.Size(18, 18)
        Me.BtnLockDescribe.TabIndex = 34
        Me.BtnLockDescribe.UseVisualStyleBackColor = True
        '
        'TxtPicDate
        '
        Me.TxtPicDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPicDate.Location = New System.Drawing.Point(4, 54)
        Me.TxtPicDate.Mask = "00/00/0000"
        Me.TxtPicDate.Name = "TxtPicDate"
        Me.TxtPicDate.Size = New System.Drawing.Size(128, 20)
        Me.TxtPicDate.TabIndex = 32
        Me.TxtPicDate.ValidatingType = GetType(Date)
        '
        'LblPicTitle
        '
        Me.LblPicTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPicTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPicTitle.Location = New System.Drawing.Point(164, 1)
        Me.LblPicTitle.Name = "LblPicTitle"
        Me.LblPicTitle.Size = New System.Drawing.Size(79, 24)
        Me.LblPicTitle.TabIndex = 16
        Me.LblPicTitle.Text = "כותרת"
        Me.LblPicTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPicDescribe
        '
        Me.LblPicDescribe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPicDescribe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPicDescribe.Location = New System.Drawing.Point(164, 26)
        Me.LblPicDescribe.Name = "LblPicDescribe"
        Me.LblPicDescribe.Size = New System.Drawing.Size(79, 24)
        Me.LblPicDescribe.TabIndex = 17
        Me.LblPicDescribe.Text = "תאור"
        Me.LblPicDescribe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPicDate
        '
        Me.LblPicDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPicDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPicDate.Location = New System.Drawing.Point(164, 51)
        Me.LblPicDate.Name = "LblPicDate"
        Me.LblPicDate.Size = New System.Drawing.Size(79, 24)
        Me.LblPicDate.TabIndex = 18
        Me.LblPicDate.Text = "תאריך"
        Me.LblPicDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPicPeriod
        '
        Me.LblPicPeriod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPicPeriod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPicPeriod.Location = New System.Drawing.Point(164, 76)
        Me.LblPicPeriod.Name = "LblPicPeriod"
        Me.LblPicPeriod.Size = New System.Drawing.Size(79, 24)
        Me.LblPicPeriod.TabIndex = 19
        Me.LblPicPeriod.Text = "תקופה"
        Me.LblPicPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPicAge
        '
        Me.LblPicAge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPicAge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblPicAge.Location = New System.Drawing.Point(164, 101)
        Me.LblPicAge.Name = "LblPicAge"
        Me.LblPicAge.Size = New System.Drawing.Size(79, 24)
        Me.LblPicAge.TabIndex = 20
        Me.LblPicAge.Text = "גיל"
        Me.LblPicAge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPicTitle
        '
        Me.TxtPicTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtPicTitle.Location = New System.Drawing.Point(4, 4)
        Me.TxtPicTitle.Name = "TxtPicTitle"
        Me.TxtPicTitle.Size = New System.Drawing.Size(128, 20)
        Me.TxtPicTitle.TabIndex = 21
        '
        'TxtPicDescribe
        '
        Me.TxtPicDescribe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtPicDescribe.Location = New System.Drawing.Point(4, 29)
        Me.TxtPicDescribe.Name = "TxtPicDescribe"
        Me.TxtPicDescribe.Size = New System.Drawing.Size(128, 20)
        Me.TxtPicDescribe.TabIndex = 22
        '
        'TxtPicPeriod
        '
        Me.TxtPicPeriod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtPicPeriod.Location = New System.Drawing.Point(4, 79)
        Me.TxtPicPeriod.Name = "TxtPicPeriod"
        Me.TxtPicPeriod.Size = New System.Drawing.Size(128, 20)
        Me.TxtPicPeriod.TabIndex = 24
        '
        'TxtPicAge
        '
        Me.TxtPicAge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtPicAge.Location = New System.Drawing.Point(86, 104)
        Me.TxtPicAge.Name = "TxtPicAge"
        Me.TxtPicAge.Size = New System.Drawing.Size(46, 20)
        Me.TxtPicAge.TabIndex = 25
        '
        'CmbCategory1
        '
        Me.CmbCategory1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbCategory1.FormattingEnabled = True
        Me.CmbCategory1.Location = New System.Drawing.Point(4, 129)
        Me.CmbCategory1.Name = "CmbCategory1"
        Me.CmbCategory1.Size = New System.Drawing.Size(128, 21)
        Me.CmbCategory1.TabIndex = 26
        '
        'CmbCategory2
        '
        Me.CmbCategory2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbCategory2.FormattingEnabled = True
        Me.CmbCategory2.Location = New System.Drawing.Point(4, 154)
        Me.CmbCategory2.Name = "CmbCategory2"
        Me.CmbCategory2.Size = New System.Drawing.Size(128, 21)
        Me.CmbCategory2.TabIndex = 27
        '
        'CmbCategory3
        '
        Me.CmbCategory3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmbCategory3.FormattingEnabled = True
        Me.CmbCategory3.Location = New System.Drawing.Point(4, 179)
        Me.CmbCategory3.Name = "CmbCategory3"
        Me.CmbCategory3.Size = New System.Drawing.Size(128, 21)
        Me.CmbCategory3.TabIndex = 28
        '
        'lblSubject1
        '
        Me.lblSubject1.AutoSize = True
        Me.lblSubject1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubject1.Location = New System.Drawing.Point(164, 126)
        Me.lblSubject1.Name = "lblSubject1"
        Me.lblSubject1.Size = New System.Drawing.Size(79, 24)
        Me.lblSubject1.TabIndex = 29
        Me.lblSubject1.Text = "נושא 1"
        Me.lblSubject1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubject2
        '
        Me.lblSubject2.AutoSize = True
        Me.lblSubject2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubject2.Location = New System.Drawing.Point(164, 151)
        Me.lblSubject2.Name = "lblSubject2"
        Me.lblSubject2.Size = New System.Drawing.Size(79, 24)
        Me.lblSubject2.TabIndex = 30
        Me.lblSubject2.Text = "נושא 2"
        Me.lblSubject2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubject3
        '
        Me.lblSubject3.AutoSize = True
        Me.lblSubject3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubject3.Location = New System.Drawing.Point(164, 176)
        Me.lblSubject3.Name = "lblSubject3"
        Me.lblSubject3.Size = New System.Drawing.Size(79, 25)
        Me.lblSubject3.TabIndex = 31
        Me.lblSubject3.Text = "נושא 3"
        Me.lblSubject3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnLockTitle
        '
        Me.BtnLockTitle.BackgroundImage = CType(resources.GetObject("BtnLockTitle.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockTitle.Location = New System.Drawing.Point(139, 4)
        Me.BtnLockTitle.Name = "BtnLockTitle"
        Me.BtnLockTitle.Size = New System.Drawing.Size(18, 18)
        Me.BtnLockTitle.TabIndex = 33
        Me.BtnLockTitle.UseVisualStyleBackColor = True
        '
        'ChkPicDef
        '
        Me.ChkPicDef.AutoSize = True
        Me.ChkPicDef.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkPicDef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkPicDef.Location = New System.Drawing.Point(5, 28)
        Me.ChkPicDef.Name = "ChkPicDef"
        Me.ChkPicDef.Size = New System.Drawing.Size(247, 16)
        Me.ChkPicDef.TabIndex = 2
        Me.ChkPicDef.Text = "ברירת מחדל"
        Me.ChkPicDef.UseVisualStyleBackColor = True
        '
        'TlpPic
        '
        Me.TlpPic.ColumnCount = 3
        Me.TlpPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpPic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpPic.Controls.Add(Me.PictureBox1, 1, 0)
        Me.TlpPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPic.Location = New System.Drawing.Point(3, 3)
        Me.TlpPic.Name = "TlpPic"
        Me.TlpPic.RowCount = 1
        Me.TlpPic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpPic.Size = New System.Drawing.Size(257, 257)
        Me.TlpPic.TabIndex = 11
        Me.TlpPic.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(55, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(148, 251)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TlpDtg
        '
        Me.TlpDtg.ColumnCount = 1
        Me.TlpDtg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpDtg.Controls.Add(Me.dtg, 0, 1)
        Me.TlpDtg.Controls.Add(Me.TlpSearch, 0, 0)
        Me.TlpDtg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDtg.Location = New System.Drawing.Point(272, 8)
        Me.TlpDtg.Name = "TlpDtg"
        Me.TlpDtg.RowCount = 2
        Me.TlpDtg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpDtg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TlpDtg.Size = New System.Drawing.Size(492, 526)
        Me.TlpDtg.TabIndex = 2
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dtg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtg.Location = New System.Drawing.Point(3, 55)
        Me.dtg.Name = "dtg"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dtg.Size = New System.Drawing.Size(486, 468)
        Me.dtg.TabIndex = 1
        '
        'TlpSearch
        '
        Me.TlpSearch.ColumnCount = 5
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.8379!))
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0989193!))
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.96847!))
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.995795!))
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0989193!))
        Me.TlpSearch.Controls.Add(Me.TlpFind, 2, 0)
        Me.TlpSearch.Controls.Add(Me.BtnReset, 3, 0)
        Me.TlpSearch.Controls.Add(Me.ChkSelectAll, 0, 0)
        Me.TlpSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSearch.Location = New System.Drawing.Point(3, 3)
        Me.TlpSearch.Name = "TlpSearch"
        Me.TlpSearch.RowCount = 1
        Me.TlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSearch.Size = New System.Drawing.Size(486, 46)
        Me.TlpSearch.TabIndex = 2
        '
        'TlpFind
        '
        Me.TlpFind.ColumnCount = 1
        Me.TlpFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpFind.Controls.Add(Me.lblFind, 0, 0)
        Me.TlpFind.Controls.Add(Me.txtFind, 0, 1)
        Me.TlpFind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpFind.Location = New System.Drawing.Point(53, 3)
        Me.TlpFind.Name = "TlpFind"
        Me.TlpFind.RowCount = 2
        Me.TlpFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TlpFind.Size = New System.Drawing.Size(358, 40)
        Me.TlpFind.TabIndex = 16
        '
        'lblFind
        '
        Me.lblFind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFind.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFind.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFind.Location = New System.Drawing.Point(3, 0)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.Size = New System.Drawing.Size(352, 12)
        Me.lblFind.TabIndex = 8
        Me.lblFind.Text = "חיפוש לפי"
        '
        'txtFind
        '
        Me.txtFind.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFind.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFind.Location = New System.Drawing.Point(3, 15)
        Me.txtFind.MaxLength = 254
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(352, 23)
        Me.txtFind.TabIndex = 3
        '
        'BtnReset
        '
        Me.BtnReset.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnReset.BackgroundImage = CType(resources.GetObject("BtnReset.BackgroundImage"), System.Drawing.Image)
        Me.BtnReset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnReset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReset.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnReset.Location = New System.Drawing.Point(5, 3)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(42, 40)
        Me.BtnReset.TabIndex = 14
        Me.BtnReset.Text = "Reset"
        Me.BtnReset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReset.UseVisualStyleBackColor = False
        '
        'ChkSelectAll
        '
        Me.ChkSelectAll.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkSelectAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkSelectAll.Location = New System.Drawing.Point(417, 3)
        Me.ChkSelectAll.Name = "ChkSelectAll"
        Me.ChkSelectAll.Size = New System.Drawing.Size(66, 40)
        Me.ChkSelectAll.TabIndex = 15
        Me.ChkSelectAll.Text = "סמן הכל"
        Me.ChkSelectAll.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ChkSelectAll.UseVisualStyleBackColor = True
        '
        'OpnFiles
        '
        Me.OpnFiles.FileName = "OpenFiles"
        Me.OpnFiles.Multiselect = True
        '
        'TmrMessage
        '
        Me.TmrMessage.Interval = 1000
        '
        'frmEditPic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(777, 631)
        Me.ControlBox = False
        Me.Controls.Add(Me.tlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditPic"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "עריכה והוספה של תמונות"
        Me.tlpTop.ResumeLayout(False)
        Me.TlpUp.ResumeLayout(False)
        Me.TlpEditPic.ResumeLayout(False)
        Me.TlpPicEdit.ResumeLayout(False)
        Me.TlpPicInfo.ResumeLayout(False)
        Me.TlpPicInfo.PerformLayout()
        Me.TlpPicInfoIn.ResumeLayout(False)
        Me.TlpPicInfoIn.PerformLayout()
        Me.TlpPic.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpDtg.ResumeLayout(False)
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpSearch.ResumeLayout(False)
        Me.TlpFind.ResumeLayout(False)
        Me.TlpFind.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
