Partial Class FrmUserInf
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpUp = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnHome = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.BtnSaveOrEdit = New System.Windows.Forms.Button()
        Me.lblTop = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblFNameT = New System.Windows.Forms.Label()
        Me.lblFName = New System.Windows.Forms.TextBox()
        Me.lblMNameT = New System.Windows.Forms.Label()
        Me.lblMName = New System.Windows.Forms.TextBox()
        Me.LblONameT = New System.Windows.Forms.Label()
        Me.LblOName = New System.Windows.Forms.TextBox()
        Me.LblFamilyNameT = New System.Windows.Forms.Label()
        Me.LblFamilyName = New System.Windows.Forms.TextBox()
        Me.LblOldFamilyNameT = New System.Windows.Forms.Label()
        Me.LblOldFamilyName = New System.Windows.Forms.TextBox()
        Me.LblFatherNameT = New System.Windows.Forms.Label()
        Me.LblFatherName = New System.Windows.Forms.TextBox()
        Me.LblMotherNameT = New System.Windows.Forms.Label()
        Me.LblMotherName = New System.Windows.Forms.TextBox()
        Me.lblDateT = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.MaskedTextBox()
        Me.BtnConvertGtoH = New System.Windows.Forms.Button()
        Me.lblHebDateT = New System.Windows.Forms.Label()
        Me.lblDateHeb = New System.Windows.Forms.TextBox()
        Me.BtnConvertHtoG = New System.Windows.Forms.Button()
        Me.lblBritT = New System.Windows.Forms.Label()
        Me.lblBrit = New System.Windows.Forms.MaskedTextBox()
        Me.lblBarT = New System.Windows.Forms.Label()
        Me.lblBar = New System.Windows.Forms.MaskedTextBox()
        Me.PnlEnd = New System.Windows.Forms.Panel()
        Me.TPnlEnd = New System.Windows.Forms.TableLayoutPanel()
        Me.ChkDie = New System.Windows.Forms.CheckBox()
        Me.LblDiedAt = New System.Windows.Forms.Label()
        Me.lblEndDateT = New System.Windows.Forms.Label()
        Me.lblEndDate = New System.Windows.Forms.MaskedTextBox()
        Me.BtnConvertEndGtoH = New System.Windows.Forms.Button()
        Me.lblEndDateHebT = New System.Windows.Forms.Label()
        Me.lblEndDateHeb = New System.Windows.Forms.TextBox()
        Me.BtnConvertEndHtoG = New System.Windows.Forms.Button()
        Me.BtnEndInfo = New System.Windows.Forms.Button()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblAge = New System.Windows.Forms.Label()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.RBtnBen = New System.Windows.Forms.RadioButton()
        Me.RBtnBat = New System.Windows.Forms.RadioButton()
        Me.PnlError = New System.Windows.Forms.Panel()
        Me.PnlErrorEng = New System.Windows.Forms.Panel()
        Me.lblEngDateExample1 = New System.Windows.Forms.Label()
        Me.lblEngDateExample2 = New System.Windows.Forms.Label()
        Me.lblEngDateExample3 = New System.Windows.Forms.Label()
        Me.PnlErrorHeb = New System.Windows.Forms.Panel()
        Me.lblDateExample = New System.Windows.Forms.Label()
        Me.lblDateError1 = New System.Windows.Forms.Label()
        Me.lblDateError2 = New System.Windows.Forms.Label()
        Me.TlpConnectInfo = New System.Windows.Forms.TableLayoutPanel()
        Me.lblAddressT = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.TextBox()
        Me.lblPhoneT = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.TextBox()
        Me.lblEmailT = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblUserInf = New System.Windows.Forms.Label()
        Me.PnlInfo = New System.Windows.Forms.Panel()
        Me.tPnlInfo = New System.Windows.Forms.TableLayoutPanel()
        Me.BunInfo1 = New System.Windows.Forms.Button()
        Me.lblInfo1 = New System.Windows.Forms.TextBox()
        Me.BunInfo2 = New System.Windows.Forms.Button()
        Me.lblInfo2 = New System.Windows.Forms.TextBox()
        Me.BunInfo3 = New System.Windows.Forms.Button()
        Me.LblInfo3 = New System.Windows.Forms.TextBox()
        Me.lblInfo = New System.Windows.Forms.TextBox()
        Me.TmrMessage = New System.Windows.Forms.Timer(Me.components)
        Me.TmrHebDateMessage = New System.Windows.Forms.Timer(Me.components)
        Me.TlpTop.SuspendLayout()
        Me.TlpUp.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.PnlEnd.SuspendLayout()
        Me.TPnlEnd.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.PnlError.SuspendLayout()
        Me.PnlErrorEng.SuspendLayout()
        Me.PnlErrorHeb.SuspendLayout()
        Me.TlpConnectInfo.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.PnlInfo.SuspendLayout()
        Me.tPnlInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlpTop
        '
        Me.TlpTop.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.TlpUp, 0, 0)
        Me.TlpTop.Controls.Add(Me.lblTop, 0, 1)
        Me.TlpTop.Controls.Add(Me.TableLayoutPanel3, 0, 2)
        Me.TlpTop.Controls.Add(Me.TlpConnectInfo, 0, 3)
        Me.TlpTop.Controls.Add(Me.TableLayoutPanel6, 0, 4)
        Me.TlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTop.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 5
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        '
        'TlpUp
        '
        Me.TlpUp.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TlpUp.ColumnCount = 3
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TlpUp.Controls.Add(Me.BtnHome, 0, 0)
        Me.TlpUp.Controls.Add(Me.Panel1, 1, 0)
        Me.TlpUp.Controls.Add(Me.BtnSaveOrEdit, 2, 0)
        Me.TlpUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpUp.Name = "TlpUp"
        Me.TlpUp.RowCount = 1
        Me.TlpUp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'BtnHome
        '
        Me.BtnHome.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnHome.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Text = "בית"
        Me.BtnHome.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblMessage)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Name = "Panel1"
        '
        'lblMessage
        '
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnSaveOrEdit
        '
        Me.BtnSaveOrEdit.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnSaveOrEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSaveOrEdit.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSaveOrEdit.Name = "BtnSaveOrEdit"
        Me.BtnSaveOrEdit.Text = "עדכון"
        Me.BtnSaveOrEdit.UseVisualStyleBackColor = False
        Me.BtnSaveOrEdit.Visible = False
        '
        'lblTop
        '
        Me.lblTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTop.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTop.Name = "lblTop"
        Me.lblTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel4, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel5, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.lblFNameT, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblFName, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblMNameT, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblMName, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.LblONameT, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.LblOName, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.LblFamilyNameT, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.LblFamilyName, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.LblOldFamilyNameT, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.LblOldFamilyName, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.LblFatherNameT, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.LblFatherName, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.LblMotherNameT, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.LblMotherName, 1, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.lblDateT, 0, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.lblDate, 1, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.BtnConvertGtoH, 2, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.lblHebDateT, 0, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.lblDateHeb, 1, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.BtnConvertHtoG, 2, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.lblBritT, 0, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.lblBrit, 1, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.lblBarT, 0, 10)
        Me.TableLayoutPanel4.Controls.Add(Me.lblBar, 1, 10)
        Me.TableLayoutPanel4.Controls.Add(Me.PnlEnd, 0, 11)
        Me.TableLayoutPanel4.SetColumnSpan(Me.PnlEnd, 3)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 12
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'lblFNameT
        '
        Me.lblFNameT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFNameT.Name = "lblFNameT"
        Me.lblFNameT.Text = "שם פרטי"
        Me.lblFNameT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFName
        '
        Me.lblFName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFName.Name = "lblFName"
        '
        'lblMNameT
        '
        Me.lblMNameT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMNameT.Name = "lblMNameT"
        Me.lblMNameT.Text = "שם אמצעי"
        Me.lblMNameT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMName
        '
        Me.lblMName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMName.Name = "lblMName"
        '
        'LblONameT
        '
        Me.LblONameT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblONameT.Name = "LblONameT"
        Me.LblONameT.Text = "שם קודם"
        Me.LblONameT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOName
        '
        Me.LblOName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblOName.Name = "LblOName"
        '
        'LblFamilyNameT
        '
        Me.LblFamilyNameT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblFamilyNameT.Name = "LblFamilyNameT"
        Me.LblFamilyNameT.Text = "שם המשפחה"
        Me.LblFamilyNameT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFamilyName
        '
        Me.LblFamilyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblFamilyName.Name = "LblFamilyName"
        '
        'LblOldFamilyNameT
        '
        Me.LblOldFamilyNameT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblOldFamilyNameT.Name = "LblOldFamilyNameT"
        Me.LblOldFamilyNameT.Text = "שם נעורים"
        Me.LblOldFamilyNameT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOldFamilyName
        '
        Me.LblOldFamilyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblOldFamilyName.Name = "LblOldFamilyName"
        '
        'LblFatherNameT
        '
        Me.LblFatherNameT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblFatherNameT.Name = "LblFatherNameT"
        Me.LblFatherNameT.Text = "שם האב"
        Me.LblFatherNameT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFatherName
        '
        Me.LblFatherName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblFatherName.Name = "LblFatherName"
        '
        'LblMotherNameT
        '
        Me.LblMotherNameT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMotherNameT.Name = "LblMotherNameT"
        Me.LblMotherNameT.Text = "שם האם"
        Me.LblMotherNameT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblMotherName
        '
        Me.LblMotherName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMotherName.Name = "LblMotherName"
        '
        'lblDateT
        '
        Me.lblDateT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDateT.Name = "lblDateT"
        Me.lblDateT.Text = "ת. הולדת"
        Me.lblDateT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate
        '
        Me.lblDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDate.Mask = "00/00/0000"
        Me.lblDate.Name = "lblDate"
        '
        'BtnConvertGtoH
        '
        Me.BtnConvertGtoH.BackColor = System.Drawing.Color.AliceBlue
        Me.BtnConvertGtoH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnConvertGtoH.Enabled = False
        Me.BtnConvertGtoH.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnConvertGtoH.Name = "BtnConvertGtoH"
        Me.BtnConvertGtoH.Text = "↓"
        Me.BtnConvertGtoH.UseVisualStyleBackColor = False
        '
        'lblHebDateT
        '
        Me.lblHebDateT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHebDateT.Name = "lblHebDateT"
        Me.lblHebDateT.Text = "ת.ל. עברי"
        Me.lblHebDateT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateHeb
        '
        Me.lblDateHeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDateHeb.Name = "lblDateHeb"
        '
        'BtnConvertHtoG
        '
        Me.BtnConvertHtoG.BackColor = System.Drawing.Color.AliceBlue
        Me.BtnConvertHtoG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnConvertHtoG.Enabled = False
        Me.BtnConvertHtoG.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnConvertHtoG.Name = "BtnConvertHtoG"
        Me.BtnConvertHtoG.Text = "↑"
        Me.BtnConvertHtoG.UseVisualStyleBackColor = False
        '
        'lblBritT
        '
        Me.lblBritT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBritT.Name = "lblBritT"
        Me.lblBritT.Text = "ת. ברית/ה"
        Me.lblBritT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBrit
        '
        Me.lblBrit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBrit.Mask = "00/00/0000"
        Me.lblBrit.Name = "lblBrit"
        '
        'lblBarT
        '
        Me.lblBarT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBarT.Name = "lblBarT"
        Me.lblBarT.Text = "ת. בר/ת"
        Me.lblBarT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBar
        '
        Me.lblBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBar.Mask = "00/00/0000"
        Me.lblBar.Name = "lblBar"
        '
        'PnlEnd
        '
        Me.PnlEnd.Controls.Add(Me.TPnlEnd)
        Me.PnlEnd.Controls.Add(Me.BtnEndInfo)
        Me.PnlEnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlEnd.Name = "PnlEnd"
        '
        'TPnlEnd
        '
        Me.TPnlEnd.ColumnCount = 3
        Me.TPnlEnd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TPnlEnd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TPnlEnd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TPnlEnd.Controls.Add(Me.ChkDie, 0, 0)
        Me.TPnlEnd.Controls.Add(Me.LblDiedAt, 1, 0)
        Me.TPnlEnd.Controls.Add(Me.lblEndDateT, 0, 1)
        Me.TPnlEnd.Controls.Add(Me.lblEndDate, 1, 1)
        Me.TPnlEnd.Controls.Add(Me.BtnConvertEndGtoH, 2, 1)
        Me.TPnlEnd.Controls.Add(Me.lblEndDateHebT, 0, 2)
        Me.TPnlEnd.Controls.Add(Me.lblEndDateHeb, 1, 2)
        Me.TPnlEnd.Controls.Add(Me.BtnConvertEndHtoG, 2, 2)
        Me.TPnlEnd.Dock = System.Windows.Forms.DockStyle.Top
        Me.TPnlEnd.Name = "TPnlEnd"
        Me.TPnlEnd.RowCount = 3
        Me.TPnlEnd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TPnlEnd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TPnlEnd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TPnlEnd.Size = New System.Drawing.Size(100, 90)
        Me.TPnlEnd.Visible = False
        '
        'ChkDie
        '
        Me.ChkDie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkDie.Name = "ChkDie"
        Me.ChkDie.Text = "נפטר/ה"
        '
        'LblDiedAt
        '
        Me.LblDiedAt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDiedAt.Name = "LblDiedAt"
        Me.LblDiedAt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEndDateT
        '
        Me.lblEndDateT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEndDateT.Name = "lblEndDateT"
        Me.lblEndDateT.Text = "ת. סוף"
        Me.lblEndDateT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEndDate
        '
        Me.lblEndDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEndDate.Mask = "00/00/0000"
        Me.lblEndDate.Name = "lblEndDate"
        '
        'BtnConvertEndGtoH
        '
        Me.BtnConvertEndGtoH.BackColor = System.Drawing.Color.AliceBlue
        Me.BtnConvertEndGtoH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnConvertEndGtoH.Enabled = False
        Me.BtnConvertEndGtoH.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnConvertEndGtoH.Name = "BtnConvertEndGtoH"
        Me.BtnConvertEndGtoH.Text = "↓"
        Me.BtnConvertEndGtoH.UseVisualStyleBackColor = False
        '
        'lblEndDateHebT
        '
        Me.lblEndDateHebT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEndDateHebT.Name = "lblEndDateHebT"
        Me.lblEndDateHebT.Text = "סוף עברי"
        Me.lblEndDateHebT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEndDateHeb
        '
        Me.lblEndDateHeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEndDateHeb.Name = "lblEndDateHeb"
        '
        'BtnConvertEndHtoG
        '
        Me.BtnConvertEndHtoG.BackColor = System.Drawing.Color.AliceBlue
        Me.BtnConvertEndHtoG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnConvertEndHtoG.Enabled = False
        Me.BtnConvertEndHtoG.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnConvertEndHtoG.Name = "BtnConvertEndHtoG"
        Me.BtnConvertEndHtoG.Text = "↑"
        Me.BtnConvertEndHtoG.UseVisualStyleBackColor = False
        '
        'BtnEndInfo
        '
        Me.BtnEndInfo.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnEndInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnEndInfo.Name = "BtnEndInfo"
        Me.BtnEndInfo.Size = New System.Drawing.Size(100, 28)
        Me.BtnEndInfo.Text = "מידע נוסף"
        Me.BtnEndInfo.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.lblAge, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel7, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.PnlError, 0, 3)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 4
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabStop = False
        '
        'lblAge
        '
        Me.lblAge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAge.Name = "lblAge"
        Me.lblAge.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.RBtnBen, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.RBtnBat, 1, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'RBtnBen
        '
        Me.RBtnBen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RBtnBen.Name = "RBtnBen"
        Me.RBtnBen.Text = "זכר"
        '
        'RBtnBat
        '
        Me.RBtnBat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RBtnBat.Name = "RBtnBat"
        Me.RBtnBat.Text = "נקבה"
        '
        'PnlError
        '
        Me.PnlError.Controls.Add(Me.PnlErrorEng)
        Me.PnlError.Controls.Add(Me.PnlErrorHeb)
        Me.PnlError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlError.Name = "PnlError"
        '
        'PnlErrorEng
        '
        Me.PnlErrorEng.Controls.Add(Me.lblEngDateExample3)
        Me.PnlErrorEng.Controls.Add(Me.lblEngDateExample2)
        Me.PnlErrorEng.Controls.Add(Me.lblEngDateExample1)
        Me.PnlErrorEng.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlErrorEng.Name = "PnlErrorEng"
        Me.PnlErrorEng.Visible = False
        '
        'lblEngDateExample1
        '
        Me.lblEngDateExample1.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblEngDateExample1.Name = "lblEngDateExample1"
        Me.lblEngDateExample1.Size = New System.Drawing.Size(100, 20)
        Me.lblEngDateExample1.Text = "מלא: dd/MM/1998"
        Me.lblEngDateExample1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEngDateExample2
        '
        Me.lblEngDateExample2.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblEngDateExample2.Name = "lblEngDateExample2"
        Me.lblEngDateExample2.Size = New System.Drawing.Size(100, 20)
        Me.lblEngDateExample2.Text = "חסר: 00/MM/1998"
        Me.lblEngDateExample2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEngDateExample3
        '
        Me.lblEngDateExample3.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblEngDateExample3.Name = "lblEngDateExample3"
        Me.lblEngDateExample3.Size = New System.Drawing.Size(100, 20)
        Me.lblEngDateExample3.Text = "שנה: 00/00/1998"
        Me.lblEngDateExample3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlErrorHeb
        '
        Me.PnlErrorHeb.Controls.Add(Me.lblDateError2)
        Me.PnlErrorHeb.Controls.Add(Me.lblDateError1)
        Me.PnlErrorHeb.Controls.Add(Me.lblDateExample)
        Me.PnlErrorHeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlErrorHeb.Name = "PnlErrorHeb"
        Me.PnlErrorHeb.Visible = False
        '
        'lblDateExample
        '
        Me.lblDateExample.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDateExample.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDateExample.Name = "lblDateExample"
        Me.lblDateExample.Size = New System.Drawing.Size(100, 20)
        Me.lblDateExample.Text = "דוגמא לת. עברי"
        Me.lblDateExample.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDateError1
        '
        Me.lblDateError1.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDateError1.Name = "lblDateError1"
        Me.lblDateError1.Size = New System.Drawing.Size(100, 20)
        Me.lblDateError1.Text = "ט""ו באייר תשמ""א"
        Me.lblDateError1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDateError2
        '
        Me.lblDateError2.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDateError2.Name = "lblDateError2"
        Me.lblDateError2.Size = New System.Drawing.Size(100, 20)
        Me.lblDateError2.Text = "ח' באייר תש""מ"
        Me.lblDateError2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpConnectInfo
        '
        Me.TlpConnectInfo.ColumnCount = 4
        Me.TlpConnectInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TlpConnectInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpConnectInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpConnectInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpConnectInfo.Controls.Add(Me.lblAddressT, 0, 0)
        Me.TlpConnectInfo.Controls.Add(Me.lblAddress, 1, 0)
        Me.TlpConnectInfo.SetColumnSpan(Me.lblAddress, 3)
        Me.TlpConnectInfo.Controls.Add(Me.lblPhoneT, 0, 1)
        Me.TlpConnectInfo.Controls.Add(Me.lblPhone, 1, 1)
        Me.TlpConnectInfo.Controls.Add(Me.lblEmailT, 2, 1)
        Me.TlpConnectInfo.Controls.Add(Me.lblEmail, 3, 1)
        Me.TlpConnectInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpConnectInfo.Name = "TlpConnectInfo"
        Me.TlpConnectInfo.RowCount = 2
        Me.TlpConnectInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpConnectInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        '
        'lblAddressT
        '
        Me.lblAddressT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAddressT.Name = "lblAddressT"
        Me.lblAddressT.Text = "כתובת"
        Me.lblAddressT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddress
        '
        Me.lblAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAddress.Name = "lblAddress"
        '
        'lblPhoneT
        '
        Me.lblPhoneT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPhoneT.Name = "lblPhoneT"
        Me.lblPhoneT.Text = "טלפון"
        Me.lblPhoneT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPhone
        '
        Me.lblPhone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPhone.Name = "lblPhone"
        '
        'lblEmailT
        '
        Me.lblEmailT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEmailT.Name = "lblEmailT"
        Me.lblEmailT.Text = "אימייל"
        Me.lblEmailT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEmail
        '
        Me.lblEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEmail.Name = "lblEmail"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.lblUserInf, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.PnlInfo, 1, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'lblUserInf
        '
        Me.lblUserInf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUserInf.Name = "lblUserInf"
        Me.lblUserInf.Text = "מידע"
        Me.lblUserInf.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'PnlInfo
        '
        Me.PnlInfo.Controls.Add(Me.tPnlInfo)
        Me.PnlInfo.Controls.Add(Me.lblInfo)
        Me.PnlInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlInfo.Name = "PnlInfo"
        '
        'tPnlInfo
        '
        Me.tPnlInfo.ColumnCount = 2
        Me.tPnlInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tPnlInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tPnlInfo.Controls.Add(Me.BunInfo1, 0, 0)
        Me.tPnlInfo.Controls.Add(Me.lblInfo1, 1, 0)
        Me.tPnlInfo.Controls.Add(Me.BunInfo2, 0, 1)
        Me.tPnlInfo.Controls.Add(Me.lblInfo2, 1, 1)
        Me.tPnlInfo.Controls.Add(Me.BunInfo3, 0, 2)
        Me.tPnlInfo.Controls.Add(Me.LblInfo3, 1, 2)
        Me.tPnlInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tPnlInfo.Name = "tPnlInfo"
        Me.tPnlInfo.RowCount = 3
        Me.tPnlInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tPnlInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tPnlInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        '
        'BunInfo1
        '
        Me.BunInfo1.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BunInfo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BunInfo1.Name = "BunInfo1"
        Me.BunInfo1.Text = "1"
        Me.BunInfo1.UseVisualStyleBackColor = False
        '
        'lblInfo1
        '
        Me.lblInfo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInfo1.Multiline = True
        Me.lblInfo1.Name = "lblInfo1"
        '
        'BunInfo2
        '
        Me.BunInfo2.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BunInfo2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BunInfo2.Name = "BunInfo2"
        Me.BunInfo2.Text = "2"
        Me.BunInfo2.UseVisualStyleBackColor = False
        '
        'lblInfo2
        '
        Me.lblInfo2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInfo2.Multiline = True
        Me.lblInfo2.Name = "lblInfo2"
        '
        'BunInfo3
        '
        Me.BunInfo3.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BunInfo3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BunInfo3.Name = "BunInfo3"
        Me.BunInfo3.Text = "3"
        Me.BunInfo3.UseVisualStyleBackColor = False
        '
        'LblInfo3
        '
        Me.LblInfo3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblInfo3.Multiline = True
        Me.LblInfo3.Name = "LblInfo3"
        '
        'lblInfo
        '
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInfo.Multiline = True
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.ReadOnly = True
        Me.lblInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'TmrMessage
        '
        Me.TmrMessage.Interval = 1000
        '
        'TmrHebDateMessage
        '
        Me.TmrHebDateMessage.Interval = 1000
        '
        'FrmUserInf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(600, 760)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUserInf"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "פרטים"
        Me.TlpTop.ResumeLayout(False)
        Me.TlpUp.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.PnlEnd.ResumeLayout(False)
        Me.TPnlEnd.ResumeLayout(False)
        Me.TPnlEnd.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.PnlError.ResumeLayout(False)
        Me.PnlErrorEng.ResumeLayout(False)
        Me.PnlErrorHeb.ResumeLayout(False)
        Me.TlpConnectInfo.ResumeLayout(False)
        Me.TlpConnectInfo.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.PnlInfo.ResumeLayout(False)
        Me.PnlInfo.PerformLayout()
        Me.tPnlInfo.ResumeLayout(False)
        Me.tPnlInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
