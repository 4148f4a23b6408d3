<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditHistory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditHistory))
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel
        Me.TlpUp = New System.Windows.Forms.TableLayoutPanel
        Me.BtnHome = New System.Windows.Forms.Button
        Me.BtnAddInf = New System.Windows.Forms.Button
        Me.BtnEditInf = New System.Windows.Forms.Button
        Me.LblMessage = New System.Windows.Forms.Label
        Me.tlpAdd = New System.Windows.Forms.TableLayoutPanel
        Me.TlpDtg = New System.Windows.Forms.TableLayoutPanel
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.TlpSearch = New System.Windows.Forms.TableLayoutPanel
        Me.BtnReset = New System.Windows.Forms.Button
        Me.ChkSelectAll = New System.Windows.Forms.CheckBox
        Me.TlpFind = New System.Windows.Forms.TableLayoutPanel
        Me.lblFind = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.TlpHisInfo = New System.Windows.Forms.TableLayoutPanel
        Me.TxtHis = New System.Windows.Forms.TextBox
        Me.tlpHisNum = New System.Windows.Forms.TableLayoutPanel
        Me.lblChangeNum = New System.Windows.Forms.Label
        Me.TlpHisNum1 = New System.Windows.Forms.TableLayoutPanel
        Me.lblHisNum = New System.Windows.Forms.Label
        Me.lblPsika = New System.Windows.Forms.Label
        Me.TlpHisNum2 = New System.Windows.Forms.TableLayoutPanel
        Me.lblSetBefore = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.BtnChangeNum = New System.Windows.Forms.Button
        Me.tlpCharacterNum = New System.Windows.Forms.TableLayoutPanel
        Me.BtnCacnel = New System.Windows.Forms.Button
        Me.BtnClear = New System.Windows.Forms.Button
        Me.TlpNum = New System.Windows.Forms.TableLayoutPanel
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblTextNum = New System.Windows.Forms.Label
        Me.lblTextNumMax = New System.Windows.Forms.Label
        Me.lblTxtCount = New System.Windows.Forms.Label
        Me.TlpBtn = New System.Windows.Forms.TableLayoutPanel
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnDel = New System.Windows.Forms.Button
        Me.BtnDelSure = New System.Windows.Forms.Button
        Me.TlpEditControls = New System.Windows.Forms.TableLayoutPanel
        Me.BtnEndOfText = New System.Windows.Forms.Button
        Me.BtnStartOfText = New System.Windows.Forms.Button
        Me.BtnAllignHeb = New System.Windows.Forms.Button
        Me.BtnAllignEng = New System.Windows.Forms.Button
        Me.BtnHeb = New System.Windows.Forms.Button
        Me.BtnEng = New System.Windows.Forms.Button
        Me.TmrMessage = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Button1 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TlpTop.SuspendLayout()
        Me.TlpUp.SuspendLayout()
        Me.tlpAdd.SuspendLayout()
        Me.TlpDtg.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpSearch.SuspendLayout()
        Me.TlpFind.SuspendLayout()
        Me.TlpHisInfo.SuspendLayout()
        Me.tlpHisNum.SuspendLayout()
        Me.TlpHisNum1.SuspendLayout()
        Me.TlpHisNum2.SuspendLayout()
        Me.tlpCharacterNum.SuspendLayout()
        Me.TlpNum.SuspendLayout()
        Me.TlpBtn.SuspendLayout()
        Me.TlpEditControls.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlpTop
        '
        Me.TlpTop.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TlpTop.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.TlpUp, 0, 0)
        Me.TlpTop.Controls.Add(Me.tlpAdd, 0, 1)
        Me.TlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTop.Location = New System.Drawing.Point(0, 0)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 2
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 85.0!))
        Me.TlpTop.Size = New System.Drawing.Size(714, 521)
        Me.TlpTop.TabIndex = 0
        '
        'TlpUp
        '
        Me.TlpUp.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TlpUp.ColumnCount = 9
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.89263!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.05292!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.957052!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.05292!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.04734!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.04027!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.04027!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.91661!))
        Me.TlpUp.Controls.Add(Me.BtnHome, 0, 0)
        Me.TlpUp.Controls.Add(Me.BtnAddInf, 2, 0)
        Me.TlpUp.Controls.Add(Me.BtnEditInf, 4, 0)
        Me.TlpUp.Controls.Add(Me.LblMessage, 5, 0)
        Me.TlpUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpUp.Location = New System.Drawing.Point(5, 5)
        Me.TlpUp.Name = "TlpUp"
        Me.TlpUp.RowCount = 1
        Me.TlpUp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpUp.Size = New System.Drawing.Size(704, 71)
        Me.TlpUp.TabIndex = 2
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
        Me.BtnHome.Location = New System.Drawing.Point(630, 3)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Size = New System.Drawing.Size(71, 65)
        Me.BtnHome.TabIndex = 7
        Me.BtnHome.Text = "Home"
        Me.BtnHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHome.UseVisualStyleBackColor = False
        '
        'BtnAddInf
        '
        Me.BtnAddInf.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnAddInf.BackgroundImage = CType(resources.GetObject("BtnAddInf.BackgroundImage"), System.Drawing.Image)
        Me.BtnAddInf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnAddInf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddInf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAddInf.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnAddInf.Location = New System.Drawing.Point(481, 3)
        Me.BtnAddInf.Name = "BtnAddInf"
        Me.BtnAddInf.Size = New System.Drawing.Size(113, 65)
        Me.BtnAddInf.TabIndex = 8
        Me.BtnAddInf.Text = "הוספת מידע"
        Me.BtnAddInf.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAddInf.UseVisualStyleBackColor = False
        '
        'BtnEditInf
        '
        Me.BtnEditInf.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnEditInf.BackgroundImage = CType(resources.GetObject("BtnEditInf.BackgroundImage"), System.Drawing.Image)
        Me.BtnEditInf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnEditInf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEditInf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnEditInf.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnEditInf.Location = New System.Drawing.Point(350, 3)
        Me.BtnEditInf.Name = "BtnEditInf"
        Me.BtnEditInf.Size = New System.Drawing.Size(113, 65)
        Me.BtnEditInf.TabIndex = 9
        Me.BtnEditInf.Text = "עריכת מידע"
        Me.BtnEditInf.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnEditInf.UseVisualStyleBackColor = False
        '
        'LblMessage
        '
        Me.LblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMessage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblMessage.Location = New System.Drawing.Point(244, 0)
        Me.LblMessage.Name = "LblMessage"
        Me.LblMessage.Size = New System.Drawing.Size(100, 71)
        Me.LblMessage.TabIndex = 11
        Me.LblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpAdd
        '
        Me.tlpAdd.ColumnCount = 2
        Me.tlpAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAdd.Controls.Add(Me.TlpDtg, 0, 0)
        Me.tlpAdd.Controls.Add(Me.TlpHisInfo, 1, 0)
        Me.tlpAdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpAdd.Location = New System.Drawing.Point(5, 84)
        Me.tlpAdd.Name = "tlpAdd"
        Me.tlpAdd.RowCount = 1
        Me.tlpAdd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAdd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 432.0!))
        Me.tlpAdd.Size = New System.Drawing.Size(704, 432)
        Me.tlpAdd.TabIndex = 1
        Me.tlpAdd.Visible = False
        '
        'TlpDtg
        '
        Me.TlpDtg.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TlpDtg.ColumnCount = 1
        Me.TlpDtg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpDtg.Controls.Add(Me.dtg, 0, 1)
        Me.TlpDtg.Controls.Add(Me.TlpSearch, 0, 0)
        Me.TlpDtg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDtg.Location = New System.Drawing.Point(355, 3)
        Me.TlpDtg.Name = "TlpDtg"
        Me.TlpDtg.RowCount = 2
        Me.TlpDtg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TlpDtg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 87.0!))
        Me.TlpDtg.Size = New System.Drawing.Size(346, 426)
        Me.TlpDtg.TabIndex = 3
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtg.Location = New System.Drawing.Point(5, 61)
        Me.dtg.MultiSelect = False
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        Me.dtg.Size = New System.Drawing.Size(336, 360)
        Me.dtg.TabIndex = 1
        '
        'TlpSearch
        '
        Me.TlpSearch.ColumnCount = 5
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.01119!))
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.57882!))
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.38427!))
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.001399!))
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.024315!))
        Me.TlpSearch.Controls.Add(Me.BtnReset, 0, 0)
        Me.TlpSearch.Controls.Add(Me.ChkSelectAll, 1, 0)
        Me.TlpSearch.Controls.Add(Me.TlpFind, 2, 0)
        Me.TlpSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSearch.Location = New System.Drawing.Point(5, 5)
        Me.TlpSearch.Name = "TlpSearch"
        Me.TlpSearch.RowCount = 1
        Me.TlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSearch.Size = New System.Drawing.Size(336, 48)
        Me.TlpSearch.TabIndex = 2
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
        Me.BtnReset.Location = New System.Drawing.Point(286, 3)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(47, 42)
        Me.BtnReset.TabIndex = 14
        Me.BtnReset.Text = "Reset"
        Me.BtnReset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReset.UseVisualStyleBackColor = False
        '
        'ChkSelectAll
        '
        Me.ChkSelectAll.AutoSize = True
        Me.ChkSelectAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkSelectAll.Location = New System.Drawing.Point(268, 3)
        Me.ChkSelectAll.Name = "ChkSelectAll"
        Me.ChkSelectAll.Size = New System.Drawing.Size(12, 42)
        Me.ChkSelectAll.TabIndex = 15
        Me.ChkSelectAll.Text = "הכל"
        Me.ChkSelectAll.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ChkSelectAll.UseVisualStyleBackColor = True
        Me.ChkSelectAll.Visible = False
        '
        'TlpFind
        '
        Me.TlpFind.ColumnCount = 1
        Me.TlpFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpFind.Controls.Add(Me.lblFind, 0, 0)
        Me.TlpFind.Controls.Add(Me.txtFind, 0, 1)
        Me.TlpFind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpFind.Location = New System.Drawing.Point(19, 3)
        Me.TlpFind.Name = "TlpFind"
        Me.TlpFind.RowCount = 2
        Me.TlpFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TlpFind.Size = New System.Drawing.Size(243, 42)
        Me.TlpFind.TabIndex = 16
        '
        'lblFind
        '
        Me.lblFind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFind.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFind.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFind.Location = New System.Drawing.Point(3, 0)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.Size = New System.Drawing.Size(237, 12)
        Me.lblFind.TabIndex = 8
        Me.lblFind.Text = "חיפוש לפי"
        Me.lblFind.Visible = False
        '
        'txtFind
        '
        Me.txtFind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFind.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFind.Location = New System.Drawing.Point(3, 16)
        Me.txtFind.MaxLength = 254
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(237, 23)
        Me.txtFind.TabIndex = 3
        '
        'TlpHisInfo
        '
        Me.TlpHisInfo.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TlpHisInfo.ColumnCount = 1
        Me.TlpHisInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpHisInfo.Controls.Add(Me.TxtHis, 0, 2)
        Me.TlpHisInfo.Controls.Add(Me.tlpHisNum, 0, 1)
        Me.TlpHisInfo.Controls.Add(Me.tlpCharacterNum, 0, 4)
        Me.TlpHisInfo.Controls.Add(Me.TlpBtn, 0, 0)
        Me.TlpHisInfo.Controls.Add(Me.TlpEditControls, 0, 3)
        Me.TlpHisInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpHisInfo.Location = New System.Drawing.Point(3, 3)
        Me.TlpHisInfo.Name = "TlpHisInfo"
        Me.TlpHisInfo.RowCount = 5
        Me.TlpHisInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.23766!))
        Me.TlpHisInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.00347!))
        Me.TlpHisInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.00975!))
        Me.TlpHisInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.57087!))
        Me.TlpHisInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.17825!))
        Me.TlpHisInfo.Size = New System.Drawing.Size(346, 426)
        Me.TlpHisInfo.TabIndex = 4
        '
        'TxtHis
        '
        Me.TxtHis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtHis.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TxtHis.Location = New System.Drawing.Point(5, 142)
        Me.TxtHis.MaxLength = 254
        Me.TxtHis.Multiline = True
        Me.TxtHis.Name = "TxtHis"
        Me.TxtHis.Size = New System.Drawing.Size(336, 180)
        Me.TxtHis.TabIndex = 3
        '
        'tlpHisNum
        '
        Me.tlpHisNum.ColumnCount = 4
        Me.tlpHisNum.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.16198!))
        Me.tlpHisNum.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.93948!))
        Me.tlpHisNum.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.51384!))
        Me.tlpHisNum.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.3847!))
        Me.tlpHisNum.Controls.Add(Me.lblChangeNum, 3, 0)
        Me.tlpHisNum.Controls.Add(Me.TlpHisNum1, 0, 0)
        Me.tlpHisNum.Controls.Add(Me.TlpHisNum2, 2, 0)
        Me.tlpHisNum.Controls.Add(Me.BtnChangeNum, 1, 0)
        Me.tlpHisNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpHisNum.Location = New System.Drawing.Point(5, 74)
        Me.tlpHisNum.Name = "tlpHisNum"
        Me.tlpHisNum.RowCount = 1
        Me.tlpHisNum.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpHisNum.Size = New System.Drawing.Size(336, 60)
        Me.tlpHisNum.TabIndex = 4
        '
        'lblChangeNum
        '
        Me.lblChangeNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblChangeNum.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblChangeNum.Location = New System.Drawing.Point(3, 0)
        Me.lblChangeNum.Name = "lblChangeNum"
        Me.lblChangeNum.Size = New System.Drawing.Size(124, 60)
        Me.lblChangeNum.TabIndex = 2
        Me.lblChangeNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblChangeNum.Visible = False
        '
        'TlpHisNum1
        '
        Me.TlpHisNum1.ColumnCount = 1
        Me.TlpHisNum1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpHisNum1.Controls.Add(Me.lblHisNum, 0, 1)
        Me.TlpHisNum1.Controls.Add(Me.lblPsika, 0, 0)
        Me.TlpHisNum1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpHisNum1.Location = New System.Drawing.Point(285, 3)
        Me.TlpHisNum1.Name = "TlpHisNum1"
        Me.TlpHisNum1.RowCount = 2
        Me.TlpHisNum1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpHisNum1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpHisNum1.Size = New System.Drawing.Size(48, 54)
        Me.TlpHisNum1.TabIndex = 3
        '
        'lblHisNum
        '
        Me.lblHisNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHisNum.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblHisNum.Location = New System.Drawing.Point(3, 21)
        Me.lblHisNum.Name = "lblHisNum"
        Me.lblHisNum.Size = New System.Drawing.Size(42, 33)
        Me.lblHisNum.TabIndex = 0
        Me.lblHisNum.Text = "0"
        Me.lblHisNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPsika
        '
        Me.lblPsika.AutoSize = True
        Me.lblPsika.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPsika.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPsika.Location = New System.Drawing.Point(3, 0)
        Me.lblPsika.Name = "lblPsika"
        Me.lblPsika.Size = New System.Drawing.Size(42, 21)
        Me.lblPsika.TabIndex = 1
        Me.lblPsika.Text = "פיסקה"
        Me.lblPsika.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpHisNum2
        '
        Me.TlpHisNum2.ColumnCount = 1
        Me.TlpHisNum2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpHisNum2.Controls.Add(Me.lblSetBefore, 0, 0)
        Me.TlpHisNum2.Controls.Add(Me.ComboBox1, 0, 1)
        Me.TlpHisNum2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpHisNum2.Location = New System.Drawing.Point(133, 3)
        Me.TlpHisNum2.Name = "TlpHisNum2"
        Me.TlpHisNum2.RowCount = 2
        Me.TlpHisNum2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TlpHisNum2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.TlpHisNum2.Size = New System.Drawing.Size(66, 54)
        Me.TlpHisNum2.TabIndex = 4
        '
        'lblSetBefore
        '
        Me.lblSetBefore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSetBefore.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSetBefore.Location = New System.Drawing.Point(3, 0)
        Me.lblSetBefore.Name = "lblSetBefore"
        Me.lblSetBefore.Size = New System.Drawing.Size(60, 18)
        Me.lblSetBefore.TabIndex = 2
        Me.lblSetBefore.Text = "לפני"
        Me.lblSetBefore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSetBefore.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBox1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(3, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(60, 31)
        Me.ComboBox1.TabIndex = 1
        Me.ComboBox1.Visible = False
        '
        'BtnChangeNum
        '
        Me.BtnChangeNum.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnChangeNum.BackgroundImage = CType(resources.GetObject("BtnChangeNum.BackgroundImage"), System.Drawing.Image)
        Me.BtnChangeNum.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnChangeNum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnChangeNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnChangeNum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnChangeNum.Location = New System.Drawing.Point(205, 3)
        Me.BtnChangeNum.Name = "BtnChangeNum"
        Me.BtnChangeNum.Size = New System.Drawing.Size(74, 54)
        Me.BtnChangeNum.TabIndex = 13
        Me.BtnChangeNum.Text = "שנה מיקום"
        Me.BtnChangeNum.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnChangeNum.UseVisualStyleBackColor = False
        Me.BtnChangeNum.Visible = False
        '
        'tlpCharacterNum
        '
        Me.tlpCharacterNum.ColumnCount = 3
        Me.tlpCharacterNum.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpCharacterNum.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpCharacterNum.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpCharacterNum.Controls.Add(Me.BtnCacnel, 0, 0)
        Me.tlpCharacterNum.Controls.Add(Me.BtnClear, 2, 0)
        Me.tlpCharacterNum.Controls.Add(Me.TlpNum, 1, 0)
        Me.tlpCharacterNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpCharacterNum.Location = New System.Drawing.Point(5, 375)
        Me.tlpCharacterNum.Name = "tlpCharacterNum"
        Me.tlpCharacterNum.RowCount = 1
        Me.tlpCharacterNum.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCharacterNum.Size = New System.Drawing.Size(336, 46)
        Me.tlpCharacterNum.TabIndex = 5
        '
        'BtnCacnel
        '
        Me.BtnCacnel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCacnel.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnCacnel.BackgroundImage = CType(resources.GetObject("BtnCacnel.BackgroundImage"), System.Drawing.Image)
        Me.BtnCacnel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnCacnel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCacnel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnCacnel.Location = New System.Drawing.Point(255, 3)
        Me.BtnCacnel.Name = "BtnCacnel"
        Me.BtnCacnel.Size = New System.Drawing.Size(78, 40)
        Me.BtnCacnel.TabIndex = 15
        Me.BtnCacnel.Text = "בטל"
        Me.BtnCacnel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCacnel.UseVisualStyleBackColor = False
        '
        'BtnClear
        '
        Me.BtnClear.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClear.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnClear.BackgroundImage = CType(resources.GetObject("BtnClear.BackgroundImage"), System.Drawing.Image)
        Me.BtnClear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(3, 3)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(78, 40)
        Me.BtnClear.TabIndex = 13
        Me.BtnClear.Text = "נקה"
        Me.BtnClear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnClear.UseVisualStyleBackColor = False
        Me.BtnClear.Visible = False
        '
        'TlpNum
        '
        Me.TlpNum.ColumnCount = 2
        Me.TlpNum.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TlpNum.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpNum.Controls.Add(Me.Label5, 1, 1)
        Me.TlpNum.Controls.Add(Me.lblTextNum, 0, 0)
        Me.TlpNum.Controls.Add(Me.lblTextNumMax, 0, 1)
        Me.TlpNum.Controls.Add(Me.lblTxtCount, 1, 0)
        Me.TlpNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpNum.Location = New System.Drawing.Point(87, 3)
        Me.TlpNum.Name = "TlpNum"
        Me.TlpNum.RowCount = 2
        Me.TlpNum.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpNum.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpNum.Size = New System.Drawing.Size(162, 40)
        Me.TlpNum.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 20)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "254"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTextNum
        '
        Me.lblTextNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTextNum.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTextNum.Location = New System.Drawing.Point(52, 0)
        Me.lblTextNum.Name = "lblTextNum"
        Me.lblTextNum.Size = New System.Drawing.Size(107, 20)
        Me.lblTextNum.TabIndex = 0
        Me.lblTextNum.Text = "מספר תווים"
        Me.lblTextNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTextNumMax
        '
        Me.lblTextNumMax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTextNumMax.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTextNumMax.Location = New System.Drawing.Point(52, 20)
        Me.lblTextNumMax.Name = "lblTextNumMax"
        Me.lblTextNumMax.Size = New System.Drawing.Size(107, 20)
        Me.lblTextNumMax.TabIndex = 1
        Me.lblTextNumMax.Text = "מתוך מכסימום "
        Me.lblTextNumMax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTxtCount
        '
        Me.lblTxtCount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTxtCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTxtCount.Location = New System.Drawing.Point(3, 0)
        Me.lblTxtCount.Name = "lblTxtCount"
        Me.lblTxtCount.Size = New System.Drawing.Size(43, 20)
        Me.lblTxtCount.TabIndex = 2
        Me.lblTxtCount.Text = "0"
        Me.lblTxtCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TlpBtn
        '
        Me.TlpBtn.ColumnCount = 4
        Me.TlpBtn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpBtn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TlpBtn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TlpBtn.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TlpBtn.Controls.Add(Me.BtnSave, 3, 0)
        Me.TlpBtn.Controls.Add(Me.BtnDel, 0, 0)
        Me.TlpBtn.Controls.Add(Me.BtnDelSure, 1, 0)
        Me.TlpBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpBtn.Location = New System.Drawing.Point(5, 5)
        Me.TlpBtn.Name = "TlpBtn"
        Me.TlpBtn.RowCount = 1
        Me.TlpBtn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpBtn.Size = New System.Drawing.Size(336, 61)
        Me.TlpBtn.TabIndex = 6
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnSave.BackgroundImage = CType(resources.GetObject("BtnSave.BackgroundImage"), System.Drawing.Image)
        Me.BtnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSave.Location = New System.Drawing.Point(3, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(112, 55)
        Me.BtnSave.TabIndex = 10
        Me.BtnSave.Text = "עדכון"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSave.UseVisualStyleBackColor = False
        Me.BtnSave.Visible = False
        '
        'BtnDel
        '
        Me.BtnDel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDel.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnDel.BackgroundImage = CType(resources.GetObject("BtnDel.BackgroundImage"), System.Drawing.Image)
        Me.BtnDel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnDel.Location = New System.Drawing.Point(255, 3)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(78, 55)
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
        Me.BtnDelSure.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnDelSure.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDelSure.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnDelSure.Location = New System.Drawing.Point(171, 3)
        Me.BtnDelSure.Name = "BtnDelSure"
        Me.BtnDelSure.Size = New System.Drawing.Size(78, 55)
        Me.BtnDelSure.TabIndex = 13
        Me.BtnDelSure.Text = "אשר מחיקה"
        Me.BtnDelSure.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnDelSure.UseVisualStyleBackColor = False
        Me.BtnDelSure.Visible = False
        '
        'TlpEditControls
        '
        Me.TlpEditControls.ColumnCount = 11
        Me.TlpEditControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.12136!))
        Me.TlpEditControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.454612!))
        Me.TlpEditControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.12136!))
        Me.TlpEditControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.454612!))
        Me.TlpEditControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.12136!))
        Me.TlpEditControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.454612!))
        Me.TlpEditControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.12136!))
        Me.TlpEditControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.454612!))
        Me.TlpEditControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.12136!))
        Me.TlpEditControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.454612!))
        Me.TlpEditControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.12015!))
        Me.TlpEditControls.Controls.Add(Me.BtnEndOfText, 0, 0)
        Me.TlpEditControls.Controls.Add(Me.BtnStartOfText, 2, 0)
        Me.TlpEditControls.Controls.Add(Me.BtnAllignHeb, 4, 0)
        Me.TlpEditControls.Controls.Add(Me.BtnAllignEng, 6, 0)
        Me.TlpEditControls.Controls.Add(Me.BtnHeb, 8, 0)
        Me.TlpEditControls.Controls.Add(Me.BtnEng, 10, 0)
        Me.TlpEditControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpEditControls.Location = New System.Drawing.Point(5, 330)
        Me.TlpEditControls.Name = "TlpEditControls"
        Me.TlpEditControls.RowCount = 1
        Me.TlpEditControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpEditControls.Size = New System.Drawing.Size(336, 37)
        Me.TlpEditControls.TabIndex = 7
        '
        'BtnEndOfText
        '
        Me.BtnEndOfText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEndOfText.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnEndOfText.BackgroundImage = CType(resources.GetObject("BtnEndOfText.BackgroundImage"), System.Drawing.Image)
        Me.BtnEndOfText.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnEndOfText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEndOfText.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnEndOfText.Location = New System.Drawing.Point(299, 3)
        Me.BtnEndOfText.Name = "BtnEndOfText"
        Me.BtnEndOfText.Size = New System.Drawing.Size(34, 31)
        Me.BtnEndOfText.TabIndex = 16
        Me.BtnEndOfText.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnEndOfText.UseVisualStyleBackColor = False
        '
        'BtnStartOfText
        '
        Me.BtnStartOfText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStartOfText.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnStartOfText.BackgroundImage = CType(resources.GetObject("BtnStartOfText.BackgroundImage"), System.Drawing.Image)
        Me.BtnStartOfText.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnStartOfText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnStartOfText.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnStartOfText.Location = New System.Drawing.Point(241, 3)
        Me.BtnStartOfText.Name = "BtnStartOfText"
        Me.BtnStartOfText.Size = New System.Drawing.Size(34, 31)
        Me.BtnStartOfText.TabIndex = 17
        Me.BtnStartOfText.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnStartOfText.UseVisualStyleBackColor = False
        '
        'BtnAllignHeb
        '
        Me.BtnAllignHeb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAllignHeb.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnAllignHeb.BackgroundImage = CType(resources.GetObject("BtnAllignHeb.BackgroundImage"), System.Drawing.Image)
        Me.BtnAllignHeb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnAllignHeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAllignHeb.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnAllignHeb.Location = New System.Drawing.Point(183, 3)
        Me.BtnAllignHeb.Name = "BtnAllignHeb"
        Me.BtnAllignHeb.Size = New System.Drawing.Size(34, 31)
        Me.BtnAllignHeb.TabIndex = 18
        Me.BtnAllignHeb.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAllignHeb.UseVisualStyleBackColor = False
        '
        'BtnAllignEng
        '
        Me.BtnAllignEng.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAllignEng.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnAllignEng.BackgroundImage = CType(resources.GetObject("BtnAllignEng.BackgroundImage"), System.Drawing.Image)
        Me.BtnAllignEng.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnAllignEng.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAllignEng.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnAllignEng.Location = New System.Drawing.Point(125, 3)
        Me.BtnAllignEng.Name = "BtnAllignEng"
        Me.BtnAllignEng.Size = New System.Drawing.Size(34, 31)
        Me.BtnAllignEng.TabIndex = 19
        Me.BtnAllignEng.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAllignEng.UseVisualStyleBackColor = False
        '
        'BtnHeb
        '
        Me.BtnHeb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHeb.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnHeb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnHeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHeb.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnHeb.Location = New System.Drawing.Point(67, 3)
        Me.BtnHeb.Name = "BtnHeb"
        Me.BtnHeb.Size = New System.Drawing.Size(34, 31)
        Me.BtnHeb.TabIndex = 20
        Me.BtnHeb.Text = "א"
        Me.BtnHeb.UseVisualStyleBackColor = False
        '
        'BtnEng
        '
        Me.BtnEng.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnEng.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnEng.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnEng.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEng.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnEng.Location = New System.Drawing.Point(3, 3)
        Me.BtnEng.Name = "BtnEng"
        Me.BtnEng.Size = New System.Drawing.Size(40, 31)
        Me.BtnEng.TabIndex = 21
        Me.BtnEng.Text = "A"
        Me.BtnEng.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.DataGridView1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(136, 8)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(241, 526)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 55)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(235, 468)
        Me.DataGridView1.TabIndex = 1
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.49869!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.511811!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 73.49081!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.249344!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.249344!))
        Me.TableLayoutPanel2.Controls.Add(Me.Button1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.CheckBox1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 2, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(235, 46)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SkyBlue
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(18, 40)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Reset"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox1.Location = New System.Drawing.Point(27, 3)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(6, 40)
        Me.CheckBox1.TabIndex = 15
        Me.CheckBox1.Text = "הכל"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox1, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(39, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(166, 40)
        Me.TableLayoutPanel3.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 12)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "חיפוש לפי"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(3, 15)
        Me.TextBox1.MaxLength = 254
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(160, 23)
        Me.TextBox1.TabIndex = 3
        '
        'frmEditHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(714, 521)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditHistory"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "עריכה והוספה של הסטוריה משפחתית"
        Me.TlpTop.ResumeLayout(False)
        Me.TlpUp.ResumeLayout(False)
        Me.tlpAdd.ResumeLayout(False)
        Me.TlpDtg.ResumeLayout(False)
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpSearch.ResumeLayout(False)
        Me.TlpSearch.PerformLayout()
        Me.TlpFind.ResumeLayout(False)
        Me.TlpFind.PerformLayout()
        Me.TlpHisInfo.ResumeLayout(False)
        Me.TlpHisInfo.PerformLayout()
        Me.tlpHisNum.ResumeLayout(False)
        Me.TlpHisNum1.ResumeLayout(False)
        Me.TlpHisNum1.PerformLayout()
        Me.TlpHisNum2.ResumeLayout(False)
        Me.tlpCharacterNum.ResumeLayout(False)
        Me.TlpNum.ResumeLayout(False)
        Me.TlpBtn.ResumeLayout(False)
        Me.TlpEditControls.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpUp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents BtnAddInf As System.Windows.Forms.Button
    Friend WithEvents BtnEditInf As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents LblMessage As System.Windows.Forms.Label
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents BtnDelSure As System.Windows.Forms.Button
    Friend WithEvents TmrMessage As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents tlpAdd As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpDtg As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
    Friend WithEvents TlpSearch As System.Windows.Forms.TableLayoutPanel
    Public WithEvents BtnReset As System.Windows.Forms.Button
    Friend WithEvents ChkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents TlpFind As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents TlpHisInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TxtHis As System.Windows.Forms.TextBox
    Friend WithEvents tlpHisNum As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblHisNum As System.Windows.Forms.Label
    Friend WithEvents tlpCharacterNum As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTextNum As System.Windows.Forms.Label
    Friend WithEvents lblTextNumMax As System.Windows.Forms.Label
    Friend WithEvents lblTxtCount As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TlpBtn As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents TlpNum As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnCacnel As System.Windows.Forms.Button
    Friend WithEvents TlpEditControls As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnEndOfText As System.Windows.Forms.Button
    Friend WithEvents BtnStartOfText As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChangeNum As System.Windows.Forms.Label
    Friend WithEvents BtnAllignHeb As System.Windows.Forms.Button
    Friend WithEvents BtnAllignEng As System.Windows.Forms.Button
    Friend WithEvents BtnHeb As System.Windows.Forms.Button
    Friend WithEvents BtnEng As System.Windows.Forms.Button
    Friend WithEvents BtnChangeNum As System.Windows.Forms.Button
    Friend WithEvents TlpHisNum1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblPsika As System.Windows.Forms.Label
    Friend WithEvents TlpHisNum2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSetBefore As System.Windows.Forms.Label
End Class
