<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditVideo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditVideo))
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel
        Me.TlpEditVid = New System.Windows.Forms.TableLayoutPanel
        Me.TlpVidEdit = New System.Windows.Forms.TableLayoutPanel
        Me.TlpVidInfo = New System.Windows.Forms.TableLayoutPanel
        Me.TlpVidInf = New System.Windows.Forms.TableLayoutPanel
        Me.BtnLockPeriod = New System.Windows.Forms.Button
        Me.BtnLockDescribe = New System.Windows.Forms.Button
        Me.LblVidTitle = New System.Windows.Forms.Label
        Me.LblVidDescribe = New System.Windows.Forms.Label
        Me.LblVidPeriod = New System.Windows.Forms.Label
        Me.TxtVidTitle = New System.Windows.Forms.TextBox
        Me.TxtVidDescribe = New System.Windows.Forms.TextBox
        Me.TxtVidPeriod = New System.Windows.Forms.TextBox
        Me.BtnLockTitle = New System.Windows.Forms.Button
        Me.TlpVidPosition = New System.Windows.Forms.TableLayoutPanel
        Me.lblDuration = New System.Windows.Forms.Label
        Me.BtnNext = New System.Windows.Forms.Button
        Me.BtnPrevious = New System.Windows.Forms.Button
        Me.lblCurrent = New System.Windows.Forms.TextBox
        Me.LblVidNameText = New System.Windows.Forms.Label
        Me.TlpTimimg = New System.Windows.Forms.TableLayoutPanel
        Me.lblStart = New System.Windows.Forms.Label
        Me.txtEnd = New System.Windows.Forms.TextBox
        Me.LblEnd = New System.Windows.Forms.Label
        Me.txtStart = New System.Windows.Forms.TextBox
        Me.TlpVid = New System.Windows.Forms.TableLayoutPanel
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer
        Me.TlpDtg = New System.Windows.Forms.TableLayoutPanel
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.TlpSearch = New System.Windows.Forms.TableLayoutPanel
        Me.BtnReset = New System.Windows.Forms.Button
        Me.ChkSelectAll = New System.Windows.Forms.CheckBox
        Me.TlpFind = New System.Windows.Forms.TableLayoutPanel
        Me.lblFind = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.TlpUp = New System.Windows.Forms.TableLayoutPanel
        Me.BtnShowVidFolder = New System.Windows.Forms.Button
        Me.BtnAddVid = New System.Windows.Forms.Button
        Me.BtnEditVid = New System.Windows.Forms.Button
        Me.BtnHome = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnDelSure = New System.Windows.Forms.Button
        Me.BtnDel = New System.Windows.Forms.Button
        Me.LblMessage = New System.Windows.Forms.Label
        Me.TmrMessage = New System.Windows.Forms.Timer(Me.components)
        Me.TlpPicInfoIn = New System.Windows.Forms.TableLayoutPanel
        Me.BtnLockSubject3 = New System.Windows.Forms.Button
        Me.BtnLockSubject2 = New System.Windows.Forms.Button
        Me.BtnLockSubject1 = New System.Windows.Forms.Button
        Me.tmrVideo = New System.Windows.Forms.Timer(Me.components)
        Me.TlpTop.SuspendLayout()
        Me.TlpEditVid.SuspendLayout()
        Me.TlpVidEdit.SuspendLayout()
        Me.TlpVidInfo.SuspendLayout()
        Me.TlpVidInf.SuspendLayout()
        Me.TlpVidPosition.SuspendLayout()
        Me.TlpTimimg.SuspendLayout()
        Me.TlpVid.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpDtg.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpSearch.SuspendLayout()
        Me.TlpFind.SuspendLayout()
        Me.TlpUp.SuspendLayout()
        Me.TlpPicInfoIn.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlpTop
        '
        Me.TlpTop.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TlpTop.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.TlpEditVid, 0, 1)
        Me.TlpTop.Controls.Add(Me.TlpUp, 0, 0)
        Me.TlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTop.Location = New System.Drawing.Point(0, 0)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 2
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Size = New System.Drawing.Size(777, 631)
        Me.TlpTop.TabIndex = 0
        '
        'TlpEditVid
        '
        Me.TlpEditVid.ColumnCount = 2
        Me.TlpEditVid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TlpEditVid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TlpEditVid.Controls.Add(Me.TlpVidEdit, 1, 1)
        Me.TlpEditVid.Controls.Add(Me.TlpDtg, 0, 1)
        Me.TlpEditVid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpEditVid.Location = New System.Drawing.Point(5, 82)
        Me.TlpEditVid.Name = "TlpEditVid"
        Me.TlpEditVid.RowCount = 3
        Me.TlpEditVid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.026485!))
        Me.TlpEditVid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 97.94704!))
        Me.TlpEditVid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 1.026485!))
        Me.TlpEditVid.Size = New System.Drawing.Size(767, 544)
        Me.TlpEditVid.TabIndex = 2
        Me.TlpEditVid.Visible = False
        '
        'TlpVidEdit
        '
        Me.TlpVidEdit.ColumnCount = 1
        Me.TlpVidEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpVidEdit.Controls.Add(Me.TlpVidInfo, 0, 1)
        Me.TlpVidEdit.Controls.Add(Me.TlpVid, 0, 0)
        Me.TlpVidEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpVidEdit.Location = New System.Drawing.Point(3, 8)
        Me.TlpVidEdit.Name = "TlpVidEdit"
        Me.TlpVidEdit.RowCount = 2
        Me.TlpVidEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpVidEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpVidEdit.Size = New System.Drawing.Size(340, 526)
        Me.TlpVidEdit.TabIndex = 1
        '
        'TlpVidInfo
        '
        Me.TlpVidInfo.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpVidInfo.ColumnCount = 3
        Me.TlpVidInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TlpVidInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpVidInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.TlpVidInfo.Controls.Add(Me.TlpVidInf, 1, 3)
        Me.TlpVidInfo.Controls.Add(Me.TlpVidPosition, 1, 0)
        Me.TlpVidInfo.Controls.Add(Me.LblVidNameText, 1, 1)
        Me.TlpVidInfo.Controls.Add(Me.TlpTimimg, 1, 2)
        Me.TlpVidInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpVidInfo.Location = New System.Drawing.Point(3, 318)
        Me.TlpVidInfo.Name = "TlpVidInfo"
        Me.TlpVidInfo.RowCount = 4
        Me.TlpVidInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.43386!))
        Me.TlpVidInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.48808!))
        Me.TlpVidInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.63681!))
        Me.TlpVidInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 39.44125!))
        Me.TlpVidInfo.Size = New System.Drawing.Size(334, 205)
        Me.TlpVidInfo.TabIndex = 12
        Me.TlpVidInfo.Visible = False
        '
        'TlpVidInf
        '
        Me.TlpVidInf.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpVidInf.ColumnCount = 3
        Me.TlpVidInf.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpVidInf.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TlpVidInf.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpVidInf.Controls.Add(Me.BtnLockPeriod, 1, 2)
        Me.TlpVidInf.Controls.Add(Me.BtnLockDescribe, 1, 1)
        Me.TlpVidInf.Controls.Add(Me.LblVidTitle, 0, 0)
        Me.TlpVidInf.Controls.Add(Me.LblVidDescribe, 0, 1)
        Me.TlpVidInf.Controls.Add(Me.LblVidPeriod, 0, 2)
        Me.TlpVidInf.Controls.Add(Me.TxtVidTitle, 2, 0)
        Me.TlpVidInf.Controls.Add(Me.TxtVidDescribe, 2, 1)
        Me.TlpVidInf.Controls.Add(Me.TxtVidPeriod, 2, 2)
        Me.TlpVidInf.Controls.Add(Me.BtnLockTitle, 1, 0)
        Me.TlpVidInf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpVidInf.Location = New System.Drawing.Point(5, 126)
        Me.TlpVidInf.Name = "TlpVidInf"
        Me.TlpVidInf.RowCount = 3
        Me.TlpVidInf.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TlpVidInf.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33332!))
        Me.TlpVidInf.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TlpVidInf.Size = New System.Drawing.Size(324, 75)
        Me.TlpVidInf.TabIndex = 0
        '
        'BtnLockPeriod
        '
        Me.BtnLockPeriod.BackgroundImage = CType(resources.GetObject("BtnLockPeriod.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockPeriod.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockPeriod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockPeriod.Location = New System.Drawing.Point(194, 52)
        Me.BtnLockPeriod.Name = "BtnLockPeriod"
        Me.BtnLockPeriod.Size = New System.Drawing.Size(1, 19)
        Me.BtnLockPeriod.TabIndex = 36
        Me.BtnLockPeriod.UseVisualStyleBackColor = True
        Me.BtnLockPeriod.Visible = False
        '
        'BtnLockDescribe
        '
        Me.BtnLockDescribe.BackgroundImage = CType(resources.GetObject("BtnLockDescribe.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockDescribe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockDescribe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockDescribe.Location = New System.Drawing.Point(194, 28)
        Me.BtnLockDescribe.Name = "BtnLockDescribe"
        Me.BtnLockDescribe.Size = New System.Drawing.Size(1, 17)
        Me.BtnLockDescribe.TabIndex = 34
        Me.BtnLockDescribe.UseVisualStyleBackColor = True
        Me.BtnLockDescribe.Visible = False
        '
        'LblVidTitle
        '
        Me.LblVidTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVidTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblVidTitle.Location = New System.Drawing.Point(200, 1)
        Me.LblVidTitle.Name = "LblVidTitle"
        Me.LblVidTitle.Size = New System.Drawing.Size(120, 23)
        Me.LblVidTitle.TabIndex = 16
        Me.LblVidTitle.Text = "כותרת"
        Me.LblVidTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblVidDescribe
        '
        Me.LblVidDescribe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVidDescribe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblVidDescribe.Location = New System.Drawing.Point(200, 25)
        Me.LblVidDescribe.Name = "LblVidDescribe"
        Me.LblVidDescribe.Size = New System.Drawing.Size(120, 23)
        Me.LblVidDescribe.TabIndex = 17
        Me.LblVidDescribe.Text = "תאור"
        Me.LblVidDescribe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblVidPeriod
        '
        Me.LblVidPeriod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVidPeriod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblVidPeriod.Location = New System.Drawing.Point(200, 49)
        Me.LblVidPeriod.Name = "LblVidPeriod"
        Me.LblVidPeriod.Size = New System.Drawing.Size(120, 25)
        Me.LblVidPeriod.TabIndex = 19
        Me.LblVidPeriod.Text = "תקופה"
        Me.LblVidPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtVidTitle
        '
        Me.TxtVidTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtVidTitle.Location = New System.Drawing.Point(4, 4)
        Me.TxtVidTitle.Name = "TxtVidTitle"
        Me.TxtVidTitle.Size = New System.Drawing.Size(183, 20)
        Me.TxtVidTitle.TabIndex = 21
        '
        'TxtVidDescribe
        '
        Me.TxtVidDescribe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtVidDescribe.Location = New System.Drawing.Point(4, 28)
        Me.TxtVidDescribe.Name = "TxtVidDescribe"
        Me.TxtVidDescribe.Size = New System.Drawing.Size(183, 20)
        Me.TxtVidDescribe.TabIndex = 22
        '
        'TxtVidPeriod
        '
        Me.TxtVidPeriod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtVidPeriod.Location = New System.Drawing.Point(4, 52)
        Me.TxtVidPeriod.Name = "TxtVidPeriod"
        Me.TxtVidPeriod.Size = New System.Drawing.Size(183, 20)
        Me.TxtVidPeriod.TabIndex = 24
        '
        'BtnLockTitle
        '
        Me.BtnLockTitle.BackgroundImage = CType(resources.GetObject("BtnLockTitle.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockTitle.Location = New System.Drawing.Point(194, 4)
        Me.BtnLockTitle.Name = "BtnLockTitle"
        Me.BtnLockTitle.Size = New System.Drawing.Size(1, 17)
        Me.BtnLockTitle.TabIndex = 33
        Me.BtnLockTitle.UseVisualStyleBackColor = True
        Me.BtnLockTitle.Visible = False
        '
        'TlpVidPosition
        '
        Me.TlpVidPosition.ColumnCount = 7
        Me.TlpVidPosition.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpVidPosition.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpVidPosition.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpVidPosition.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpVidPosition.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpVidPosition.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpVidPosition.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TlpVidPosition.Controls.Add(Me.lblDuration, 0, 0)
        Me.TlpVidPosition.Controls.Add(Me.BtnNext, 2, 0)
        Me.TlpVidPosition.Controls.Add(Me.BtnPrevious, 4, 0)
        Me.TlpVidPosition.Controls.Add(Me.lblCurrent, 3, 0)
        Me.TlpVidPosition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpVidPosition.Location = New System.Drawing.Point(5, 4)
        Me.TlpVidPosition.Name = "TlpVidPosition"
        Me.TlpVidPosition.RowCount = 1
        Me.TlpVidPosition.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpVidPosition.Size = New System.Drawing.Size(324, 26)
        Me.TlpVidPosition.TabIndex = 2
        '
        'lblDuration
        '
        Me.lblDuration.AutoSize = True
        Me.lblDuration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDuration.Location = New System.Drawing.Point(281, 0)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(40, 26)
        Me.lblDuration.TabIndex = 4
        Me.lblDuration.Text = "0"
        Me.lblDuration.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnNext
        '
        Me.BtnNext.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnNext.BackgroundImage = CType(resources.GetObject("BtnNext.BackgroundImage"), System.Drawing.Image)
        Me.BtnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnNext.Location = New System.Drawing.Point(189, 3)
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.Size = New System.Drawing.Size(40, 20)
        Me.BtnNext.TabIndex = 6
        Me.BtnNext.UseVisualStyleBackColor = False
        '
        'BtnPrevious
        '
        Me.BtnPrevious.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnPrevious.BackgroundImage = CType(resources.GetObject("BtnPrevious.BackgroundImage"), System.Drawing.Image)
        Me.BtnPrevious.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnPrevious.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnPrevious.Location = New System.Drawing.Point(97, 3)
        Me.BtnPrevious.Name = "BtnPrevious"
        Me.BtnPrevious.Size = New System.Drawing.Size(40, 20)
        Me.BtnPrevious.TabIndex = 7
        Me.BtnPrevious.UseVisualStyleBackColor = False
        '
        'lblCurrent
        '
        Me.lblCurrent.Location = New System.Drawing.Point(143, 3)
        Me.lblCurrent.Name = "lblCurrent"
        Me.lblCurrent.Size = New System.Drawing.Size(40, 20)
        Me.lblCurrent.TabIndex = 8
        Me.lblCurrent.Text = "0"
        '
        'LblVidNameText
        '
        Me.LblVidNameText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVidNameText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblVidNameText.Location = New System.Drawing.Point(5, 34)
        Me.LblVidNameText.Name = "LblVidNameText"
        Me.LblVidNameText.Size = New System.Drawing.Size(324, 36)
        Me.LblVidNameText.TabIndex = 1
        Me.LblVidNameText.Text = "שם קטע וידאו"
        Me.LblVidNameText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpTimimg
        '
        Me.TlpTimimg.ColumnCount = 5
        Me.TlpTimimg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpTimimg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpTimimg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpTimimg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpTimimg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpTimimg.Controls.Add(Me.lblStart, 0, 0)
        Me.TlpTimimg.Controls.Add(Me.txtStart, 0, 1)
        Me.TlpTimimg.Controls.Add(Me.LblEnd, 1, 0)
        Me.TlpTimimg.Controls.Add(Me.txtEnd, 1, 1)
        Me.TlpTimimg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTimimg.Location = New System.Drawing.Point(5, 74)
        Me.TlpTimimg.Name = "TlpTimimg"
        Me.TlpTimimg.RowCount = 2
        Me.TlpTimimg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpTimimg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpTimimg.Size = New System.Drawing.Size(324, 45)
        Me.TlpTimimg.TabIndex = 3
        '
        'lblStart
        '
        Me.lblStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStart.Location = New System.Drawing.Point(263, 0)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(58, 18)
        Me.lblStart.TabIndex = 0
        Me.lblStart.Text = "התחלה"
        Me.lblStart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEnd
        '
        Me.txtEnd.Location = New System.Drawing.Point(263, 21)
        Me.txtEnd.Name = "txtEnd"
        Me.txtEnd.Size = New System.Drawing.Size(58, 20)
        Me.txtEnd.TabIndex = 2
        Me.txtEnd.Text = "0"
        '
        'LblEnd
        '
        Me.LblEnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblEnd.Location = New System.Drawing.Point(199, 0)
        Me.LblEnd.Name = "LblEnd"
        Me.LblEnd.Size = New System.Drawing.Size(58, 18)
        Me.LblEnd.TabIndex = 1
        Me.LblEnd.Text = "סיום"
        Me.LblEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStart
        '
        Me.txtStart.Location = New System.Drawing.Point(199, 21)
        Me.txtStart.Name = "txtStart"
        Me.txtStart.Size = New System.Drawing.Size(58, 20)
        Me.txtStart.TabIndex = 3
        Me.txtStart.Text = "0"
        '
        'TlpVid
        '
        Me.TlpVid.ColumnCount = 3
        Me.TlpVid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.5!))
        Me.TlpVid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 99.0!))
        Me.TlpVid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.5!))
        Me.TlpVid.Controls.Add(Me.AxWindowsMediaPlayer1, 1, 0)
        Me.TlpVid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpVid.Location = New System.Drawing.Point(3, 3)
        Me.TlpVid.Name = "TlpVid"
        Me.TlpVid.RowCount = 1
        Me.TlpVid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpVid.Size = New System.Drawing.Size(334, 309)
        Me.TlpVid.TabIndex = 11
        Me.TlpVid.Visible = False
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(6, 3)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(324, 303)
        Me.AxWindowsMediaPlayer1.TabIndex = 0
        '
        'TlpDtg
        '
        Me.TlpDtg.ColumnCount = 1
        Me.TlpDtg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpDtg.Controls.Add(Me.dtg, 0, 1)
        Me.TlpDtg.Controls.Add(Me.TlpSearch, 0, 0)
        Me.TlpDtg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDtg.Location = New System.Drawing.Point(349, 8)
        Me.TlpDtg.Name = "TlpDtg"
        Me.TlpDtg.RowCount = 2
        Me.TlpDtg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TlpDtg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 87.0!))
        Me.TlpDtg.Size = New System.Drawing.Size(415, 526)
        Me.TlpDtg.TabIndex = 2
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtg.Location = New System.Drawing.Point(3, 71)
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        Me.dtg.Size = New System.Drawing.Size(409, 452)
        Me.dtg.TabIndex = 1
        '
        'TlpSearch
        '
        Me.TlpSearch.ColumnCount = 5
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.87129!))
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.950495!))
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.25742!))
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.960396!))
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.960396!))
        Me.TlpSearch.Controls.Add(Me.BtnReset, 0, 0)
        Me.TlpSearch.Controls.Add(Me.ChkSelectAll, 1, 0)
        Me.TlpSearch.Controls.Add(Me.TlpFind, 2, 0)
        Me.TlpSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSearch.Location = New System.Drawing.Point(3, 3)
        Me.TlpSearch.Name = "TlpSearch"
        Me.TlpSearch.RowCount = 1
        Me.TlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSearch.Size = New System.Drawing.Size(409, 62)
        Me.TlpSearch.TabIndex = 2
        '
        'BtnReset
        '
        Me.BtnReset.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnReset.BackgroundImage = CType(resources.GetObject("BtnReset.BackgroundImage"), System.Drawing.Image)
        Me.BtnReset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnReset.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnReset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReset.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnReset.Location = New System.Drawing.Point(360, 3)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(46, 56)
        Me.BtnReset.TabIndex = 14
        Me.BtnReset.Text = "Reset"
        Me.BtnReset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReset.UseVisualStyleBackColor = False
        '
        'ChkSelectAll
        '
        Me.ChkSelectAll.AutoSize = True
        Me.ChkSelectAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkSelectAll.Location = New System.Drawing.Point(340, 3)
        Me.ChkSelectAll.Name = "ChkSelectAll"
        Me.ChkSelectAll.Size = New System.Drawing.Size(14, 56)
        Me.ChkSelectAll.TabIndex = 15
        Me.ChkSelectAll.Text = "הכל"
        Me.ChkSelectAll.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ChkSelectAll.UseVisualStyleBackColor = True
        '
        'TlpFind
        '
        Me.TlpFind.ColumnCount = 1
        Me.TlpFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpFind.Controls.Add(Me.lblFind, 0, 0)
        Me.TlpFind.Controls.Add(Me.txtFind, 0, 1)
        Me.TlpFind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpFind.Location = New System.Drawing.Point(37, 3)
        Me.TlpFind.Name = "TlpFind"
        Me.TlpFind.RowCount = 2
        Me.TlpFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TlpFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.TlpFind.Size = New System.Drawing.Size(297, 56)
        Me.TlpFind.TabIndex = 16
        '
        'lblFind
        '
        Me.lblFind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFind.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFind.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFind.Location = New System.Drawing.Point(3, 0)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.Size = New System.Drawing.Size(291, 19)
        Me.lblFind.TabIndex = 8
        Me.lblFind.Text = "חיפוש לפי"
        '
        'txtFind
        '
        Me.txtFind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFind.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFind.Location = New System.Drawing.Point(3, 27)
        Me.txtFind.MaxLength = 254
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(291, 26)
        Me.txtFind.TabIndex = 3
        '
        'TlpUp
        '
        Me.TlpUp.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TlpUp.ColumnCount = 11
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.007883!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.989126!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.007883!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.00182!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.007883!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.00182!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.00193!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.01907!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.01907!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.94351!))
        Me.TlpUp.Controls.Add(Me.BtnShowVidFolder, 2, 0)
        Me.TlpUp.Controls.Add(Me.BtnAddVid, 4, 0)
        Me.TlpUp.Controls.Add(Me.BtnEditVid, 6, 0)
        Me.TlpUp.Controls.Add(Me.BtnHome, 0, 0)
        Me.TlpUp.Controls.Add(Me.BtnSave, 10, 0)
        Me.TlpUp.Controls.Add(Me.BtnDelSure, 9, 0)
        Me.TlpUp.Controls.Add(Me.BtnDel, 8, 0)
        Me.TlpUp.Controls.Add(Me.LblMessage, 7, 0)
        Me.TlpUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpUp.Location = New System.Drawing.Point(5, 5)
        Me.TlpUp.Name = "TlpUp"
        Me.TlpUp.RowCount = 1
        Me.TlpUp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpUp.Size = New System.Drawing.Size(767, 69)
        Me.TlpUp.TabIndex = 0
        '
        'BtnShowVidFolder
        '
        Me.BtnShowVidFolder.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnShowVidFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnShowVidFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnShowVidFolder.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnShowVidFolder.Location = New System.Drawing.Point(622, 3)
        Me.BtnShowVidFolder.Name = "BtnShowVidFolder"
        Me.BtnShowVidFolder.Size = New System.Drawing.Size(63, 63)
        Me.BtnShowVidFolder.TabIndex = 20
        Me.BtnShowVidFolder.Text = "ספריית וידאו"
        Me.BtnShowVidFolder.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnShowVidFolder.UseVisualStyleBackColor = False
        '
        'BtnAddVid
        '
        Me.BtnAddVid.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnAddVid.BackgroundImage = CType(resources.GetObject("BtnAddVid.BackgroundImage"), System.Drawing.Image)
        Me.BtnAddVid.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnAddVid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddVid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAddVid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnAddVid.Location = New System.Drawing.Point(505, 3)
        Me.BtnAddVid.Name = "BtnAddVid"
        Me.BtnAddVid.Size = New System.Drawing.Size(105, 63)
        Me.BtnAddVid.TabIndex = 17
        Me.BtnAddVid.Text = "הוספת קטעים"
        Me.BtnAddVid.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAddVid.UseVisualStyleBackColor = False
        '
        'BtnEditVid
        '
        Me.BtnEditVid.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnEditVid.BackgroundImage = CType(resources.GetObject("BtnEditVid.BackgroundImage"), System.Drawing.Image)
        Me.BtnEditVid.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnEditVid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEditVid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnEditVid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnEditVid.Location = New System.Drawing.Point(388, 3)
        Me.BtnEditVid.Name = "BtnEditVid"
        Me.BtnEditVid.Size = New System.Drawing.Size(105, 63)
        Me.BtnEditVid.TabIndex = 18
        Me.BtnEditVid.Text = "עריכת פרטים"
        Me.BtnEditVid.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnEditVid.UseVisualStyleBackColor = False
        '
        'BtnHome
        '
        Me.BtnHome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHome.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnHome.BackgroundImage = CType(resources.GetObject("BtnHome.BackgroundImage"), System.Drawing.Image)
        Me.BtnHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHome.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHome.Location = New System.Drawing.Point(697, 5)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Size = New System.Drawing.Size(67, 61)
        Me.BtnHome.TabIndex = 8
        Me.BtnHome.Text = "Home"
        Me.BtnHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHome.UseVisualStyleBackColor = False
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
        Me.BtnSave.Size = New System.Drawing.Size(124, 63)
        Me.BtnSave.TabIndex = 14
        Me.BtnSave.Text = "עדכון"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSave.UseVisualStyleBackColor = False
        Me.BtnSave.Visible = False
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
        Me.BtnDelSure.Location = New System.Drawing.Point(133, 3)
        Me.BtnDelSure.Name = "BtnDelSure"
        Me.BtnDelSure.Size = New System.Drawing.Size(63, 63)
        Me.BtnDelSure.TabIndex = 16
        Me.BtnDelSure.Text = "אשר מחיקה"
        Me.BtnDelSure.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnDelSure.UseVisualStyleBackColor = False
        Me.BtnDelSure.Visible = False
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
        Me.BtnDel.Location = New System.Drawing.Point(202, 3)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(63, 63)
        Me.BtnDel.TabIndex = 15
        Me.BtnDel.Text = "מחק"
        Me.BtnDel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnDel.UseVisualStyleBackColor = False
        Me.BtnDel.Visible = False
        '
        'LblMessage
        '
        Me.LblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMessage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblMessage.Location = New System.Drawing.Point(271, 0)
        Me.LblMessage.Name = "LblMessage"
        Me.LblMessage.Size = New System.Drawing.Size(111, 69)
        Me.LblMessage.TabIndex = 19
        Me.LblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TmrMessage
        '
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
        Me.TlpPicInfoIn.Location = New System.Drawing.Point(0, 0)
        Me.TlpPicInfoIn.Name = "TlpPicInfoIn"
        Me.TlpPicInfoIn.RowCount = 8
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpPicInfoIn.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpPicInfoIn.Size = New System.Drawing.Size(200, 100)
        Me.TlpPicInfoIn.TabIndex = 0
        '
        'BtnLockSubject3
        '
        Me.BtnLockSubject3.BackgroundImage = CType(resources.GetObject("BtnLockSubject3.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockSubject3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockSubject3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockSubject3.Location = New System.Drawing.Point(73, 151)
        Me.BtnLockSubject3.Name = "BtnLockSubject3"
        Me.BtnLockSubject3.Size = New System.Drawing.Size(13, 14)
        Me.BtnLockSubject3.TabIndex = 40
        Me.BtnLockSubject3.UseVisualStyleBackColor = True
        '
        'BtnLockSubject2
        '
        Me.BtnLockSubject2.BackgroundImage = CType(resources.GetObject("BtnLockSubject2.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockSubject2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockSubject2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockSubject2.Location = New System.Drawing.Point(73, 130)
        Me.BtnLockSubject2.Name = "BtnLockSubject2"
        Me.BtnLockSubject2.Size = New System.Drawing.Size(13, 14)
        Me.BtnLockSubject2.TabIndex = 39
        Me.BtnLockSubject2.UseVisualStyleBackColor = True
        '
        'BtnLockSubject1
        '
        Me.BtnLockSubject1.BackgroundImage = CType(resources.GetObject("BtnLockSubject1.BackgroundImage"), System.Drawing.Image)
        Me.BtnLockSubject1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnLockSubject1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnLockSubject1.Location = New System.Drawing.Point(2, 99)
        Me.BtnLockSubject1.Name = "BtnLockSubject1"
        Me.BtnLockSubject1.Size = New System.Drawing.Size(1, 12)
        Me.BtnLockSubject1.TabIndex = 38
        Me.BtnLockSubject1.UseVisualStyleBackColor = True
        '
        'tmrVideo
        '
        Me.tmrVideo.Interval = 1000
        '
        'frmEditVideo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(777, 631)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditVideo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "עריכה והוספה של קטעי וידאו"
        Me.TlpTop.ResumeLayout(False)
        Me.TlpEditVid.ResumeLayout(False)
        Me.TlpVidEdit.ResumeLayout(False)
        Me.TlpVidInfo.ResumeLayout(False)
        Me.TlpVidInf.ResumeLayout(False)
        Me.TlpVidInf.PerformLayout()
        Me.TlpVidPosition.ResumeLayout(False)
        Me.TlpVidPosition.PerformLayout()
        Me.TlpTimimg.ResumeLayout(False)
        Me.TlpTimimg.PerformLayout()
        Me.TlpVid.ResumeLayout(False)
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpDtg.ResumeLayout(False)
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpSearch.ResumeLayout(False)
        Me.TlpSearch.PerformLayout()
        Me.TlpFind.ResumeLayout(False)
        Me.TlpFind.PerformLayout()
        Me.TlpUp.ResumeLayout(False)
        Me.TlpPicInfoIn.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpUp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents TlpEditVid As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpVidEdit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpVid As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpDtg As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
    Friend WithEvents TlpSearch As System.Windows.Forms.TableLayoutPanel
    Public WithEvents BtnReset As System.Windows.Forms.Button
    Friend WithEvents ChkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents TlpFind As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents BtnDelSure As System.Windows.Forms.Button
    Friend WithEvents BtnAddVid As System.Windows.Forms.Button
    Friend WithEvents BtnEditVid As System.Windows.Forms.Button
    Friend WithEvents LblMessage As System.Windows.Forms.Label
    Friend WithEvents TmrMessage As System.Windows.Forms.Timer
    Friend WithEvents TlpPicInfoIn As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnLockSubject3 As System.Windows.Forms.Button
    Friend WithEvents BtnLockSubject2 As System.Windows.Forms.Button
    Friend WithEvents BtnLockSubject1 As System.Windows.Forms.Button
    Friend WithEvents TlpVidInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpVidInf As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnLockPeriod As System.Windows.Forms.Button
    Friend WithEvents BtnLockDescribe As System.Windows.Forms.Button
    Friend WithEvents LblVidTitle As System.Windows.Forms.Label
    Friend WithEvents LblVidDescribe As System.Windows.Forms.Label
    Friend WithEvents LblVidPeriod As System.Windows.Forms.Label
    Friend WithEvents TxtVidTitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtVidDescribe As System.Windows.Forms.TextBox
    Friend WithEvents TxtVidPeriod As System.Windows.Forms.TextBox
    Friend WithEvents BtnLockTitle As System.Windows.Forms.Button
    Friend WithEvents LblVidNameText As System.Windows.Forms.Label
    Friend WithEvents TlpVidPosition As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents LblEnd As System.Windows.Forms.Label
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents txtEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtStart As System.Windows.Forms.TextBox
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents tmrVideo As System.Windows.Forms.Timer
    Friend WithEvents TlpTimimg As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents BtnPrevious As System.Windows.Forms.Button
    Friend WithEvents lblCurrent As System.Windows.Forms.TextBox
    Friend WithEvents BtnShowVidFolder As System.Windows.Forms.Button
End Class
