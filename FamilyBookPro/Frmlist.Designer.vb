<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmlist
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmlist))
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel
        Me.dtg = New System.Windows.Forms.DataGridView
        Me.TlpUp = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.lblExplain = New System.Windows.Forms.Label
        Me.lblFind = New System.Windows.Forms.Label
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.BtnExcel = New System.Windows.Forms.Button
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.BtnClose = New System.Windows.Forms.Button
        Me.TlpReset = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.BtnReset = New System.Windows.Forms.Button
        Me.PnlHelp = New System.Windows.Forms.Panel
        Me.lblHelp = New System.Windows.Forms.Label
        Me.BtnFamilyApproveDel = New System.Windows.Forms.Button
        Me.TlpDelFamilyApprove = New System.Windows.Forms.TableLayoutPanel
        Me.TlpDelFamilyApproveInfo = New System.Windows.Forms.TableLayoutPanel
        Me.lblWarning2 = New System.Windows.Forms.Label
        Me.lblWarning1 = New System.Windows.Forms.Label
        Me.LblDelFamilyName = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TlpYesNo = New System.Windows.Forms.TableLayoutPanel
        Me.BtnCancelDelFam = New System.Windows.Forms.Button
        Me.lbl5 = New System.Windows.Forms.Label
        Me.TlpExcelExportWait = New System.Windows.Forms.TableLayoutPanel
        Me.lblWait = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblWait2 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.BtnHome = New System.Windows.Forms.Button
        Me.BtnInfo = New System.Windows.Forms.Button
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TlpTop.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpUp.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TlpReset.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.PnlHelp.SuspendLayout()
        Me.TlpDelFamilyApprove.SuspendLayout()
        Me.TlpDelFamilyApproveInfo.SuspendLayout()
        Me.TlpYesNo.SuspendLayout()
        Me.TlpExcelExportWait.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlpTop
        '
        Me.TlpTop.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TlpTop.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpTop.Controls.Add(Me.dtg, 0, 1)
        Me.TlpTop.Controls.Add(Me.TlpUp, 0, 0)
        Me.TlpTop.Location = New System.Drawing.Point(0, 0)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 3
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.64148!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 84.35852!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TlpTop.Size = New System.Drawing.Size(796, 590)
        Me.TlpTop.TabIndex = 17
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.AllowUserToResizeRows = False
        Me.dtg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtg.DefaultCellStyle = DataGridViewCellStyle6
        Me.dtg.Location = New System.Drawing.Point(3, 94)
        Me.dtg.MultiSelect = False
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.dtg.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dtg.Size = New System.Drawing.Size(790, 484)
        Me.dtg.TabIndex = 6
        '
        'TlpUp
        '
        Me.TlpUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TlpUp.ColumnCount = 4
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 81.0!))
        Me.TlpUp.Controls.Add(Me.TableLayoutPanel3, 1, 0)
        Me.TlpUp.Controls.Add(Me.TableLayoutPanel5, 2, 0)
        Me.TlpUp.Controls.Add(Me.BtnClose, 3, 0)
        Me.TlpUp.Controls.Add(Me.TlpReset, 0, 0)
        Me.TlpUp.Location = New System.Drawing.Point(3, 3)
        Me.TlpUp.Name = "TlpUp"
        Me.TlpUp.RowCount = 1
        Me.TlpUp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpUp.Size = New System.Drawing.Size(790, 85)
        Me.TlpUp.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.txtFind, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblExplain, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblFind, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(248, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(454, 79)
        Me.TableLayoutPanel3.TabIndex = 14
        '
        'txtFind
        '
        Me.txtFind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFind.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.txtFind.Location = New System.Drawing.Point(124, 50)
        Me.txtFind.MaxLength = 254
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(327, 27)
        Me.txtFind.TabIndex = 2
        '
        'lblExplain
        '
        Me.lblExplain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExplain.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblExplain.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblExplain.Location = New System.Drawing.Point(3, 0)
        Me.lblExplain.Name = "lblExplain"
        Me.lblExplain.Size = New System.Drawing.Size(448, 26)
        Me.lblExplain.TabIndex = 16
        Me.lblExplain.Text = "לחיצה אחת למיון - שתי לחיצות לחיפוש"
        Me.lblExplain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFind
        '
        Me.lblFind.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFind.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblFind.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFind.Location = New System.Drawing.Point(3, 26)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.Size = New System.Drawing.Size(448, 21)
        Me.lblFind.TabIndex = 7
        Me.lblFind.Text = "חיפוש לפי"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel6, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox1, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(85, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(157, 79)
        Me.TableLayoutPanel5.TabIndex = 15
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 4
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.BtnExcel, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.BtnHelp, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 27)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(151, 49)
        Me.TableLayoutPanel6.TabIndex = 17
        '
        'BtnExcel
        '
        Me.BtnExcel.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnExcel.BackgroundImage = CType(resources.GetObject("BtnExcel.BackgroundImage"), System.Drawing.Image)
        Me.BtnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnExcel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnExcel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnExcel.Location = New System.Drawing.Point(4, 3)
        Me.BtnExcel.Name = "BtnExcel"
        Me.BtnExcel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnExcel.Size = New System.Drawing.Size(64, 43)
        Me.BtnExcel.TabIndex = 8
        Me.BtnExcel.Text = "Excel"
        Me.BtnExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExcel.UseVisualStyleBackColor = False
        '
        'BtnHelp
        '
        Me.BtnHelp.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnHelp.BackgroundImage = CType(resources.GetObject("BtnHelp.BackgroundImage"), System.Drawing.Image)
        Me.BtnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnHelp.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnHelp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHelp.Location = New System.Drawing.Point(84, 3)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(64, 43)
        Me.BtnHelp.TabIndex = 14
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHelp.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(25, 3)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox1.TabIndex = 18
        Me.CheckBox1.Text = "הצג משפחה הלחיצה"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnClose.BackgroundImage = CType(resources.GetObject("BtnClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClose.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnClose.Location = New System.Drawing.Point(3, 20)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(76, 62)
        Me.BtnClose.TabIndex = 4
        Me.BtnClose.Text = "Home"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'TlpReset
        '
        Me.TlpReset.ColumnCount = 1
        Me.TlpReset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpReset.Controls.Add(Me.TableLayoutPanel7, 0, 1)
        Me.TlpReset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpReset.Location = New System.Drawing.Point(708, 3)
        Me.TlpReset.Name = "TlpReset"
        Me.TlpReset.RowCount = 2
        Me.TlpReset.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TlpReset.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpReset.Size = New System.Drawing.Size(79, 79)
        Me.TlpReset.TabIndex = 16
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.BtnReset, 0, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 27)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(73, 49)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'BtnReset
        '
        Me.BtnReset.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnReset.BackgroundImage = CType(resources.GetObject("BtnReset.BackgroundImage"), System.Drawing.Image)
        Me.BtnReset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnReset.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnReset.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnReset.Location = New System.Drawing.Point(11, 3)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(59, 43)
        Me.BtnReset.TabIndex = 15
        Me.BtnReset.Text = "Reset"
        Me.BtnReset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReset.UseVisualStyleBackColor = False
        '
        'PnlHelp
        '
        Me.PnlHelp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlHelp.Controls.Add(Me.lblHelp)
        Me.PnlHelp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PnlHelp.Location = New System.Drawing.Point(45, 82)
        Me.PnlHelp.Name = "PnlHelp"
        Me.PnlHelp.Size = New System.Drawing.Size(304, 215)
        Me.PnlHelp.TabIndex = 18
        Me.PnlHelp.Visible = False
        '
        'lblHelp
        '
        Me.lblHelp.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.lblHelp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHelp.Location = New System.Drawing.Point(16, 14)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(269, 190)
        Me.lblHelp.TabIndex = 0
        Me.lblHelp.Text = "עזרה"
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnFamilyApproveDel
        '
        Me.BtnFamilyApproveDel.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnFamilyApproveDel.BackgroundImage = CType(resources.GetObject("BtnFamilyApproveDel.BackgroundImage"), System.Drawing.Image)
        Me.BtnFamilyApproveDel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnFamilyApproveDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnFamilyApproveDel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnFamilyApproveDel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnFamilyApproveDel.Location = New System.Drawing.Point(229, 3)
        Me.BtnFamilyApproveDel.Name = "BtnFamilyApproveDel"
        Me.BtnFamilyApproveDel.Size = New System.Drawing.Size(69, 78)
        Me.BtnFamilyApproveDel.TabIndex = 19
        Me.BtnFamilyApproveDel.Text = "מחק משפחה"
        Me.BtnFamilyApproveDel.UseVisualStyleBackColor = False
        '
        'TlpDelFamilyApprove
        '
        Me.TlpDelFamilyApprove.ColumnCount = 3
        Me.TlpDelFamilyApprove.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TlpDelFamilyApprove.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TlpDelFamilyApprove.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TlpDelFamilyApprove.Controls.Add(Me.TlpDelFamilyApproveInfo, 1, 1)
        Me.TlpDelFamilyApprove.Location = New System.Drawing.Point(12, 133)
        Me.TlpDelFamilyApprove.Name = "TlpDelFamilyApprove"
        Me.TlpDelFamilyApprove.RowCount = 3
        Me.TlpDelFamilyApprove.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TlpDelFamilyApprove.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.0!))
        Me.TlpDelFamilyApprove.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TlpDelFamilyApprove.Size = New System.Drawing.Size(432, 446)
        Me.TlpDelFamilyApprove.TabIndex = 20
        Me.TlpDelFamilyApprove.Visible = False
        '
        'TlpDelFamilyApproveInfo
        '
        Me.TlpDelFamilyApproveInfo.ColumnCount = 1
        Me.TlpDelFamilyApproveInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpDelFamilyApproveInfo.Controls.Add(Me.lblWarning2, 0, 4)
        Me.TlpDelFamilyApproveInfo.Controls.Add(Me.lblWarning1, 0, 3)
        Me.TlpDelFamilyApproveInfo.Controls.Add(Me.LblDelFamilyName, 0, 2)
        Me.TlpDelFamilyApproveInfo.Controls.Add(Me.Label2, 0, 1)
        Me.TlpDelFamilyApproveInfo.Controls.Add(Me.Label1, 0, 0)
        Me.TlpDelFamilyApproveInfo.Controls.Add(Me.TlpYesNo, 0, 6)
        Me.TlpDelFamilyApproveInfo.Controls.Add(Me.lbl5, 0, 5)
        Me.TlpDelFamilyApproveInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpDelFamilyApproveInfo.Location = New System.Drawing.Point(26, 25)
        Me.TlpDelFamilyApproveInfo.Name = "TlpDelFamilyApproveInfo"
        Me.TlpDelFamilyApproveInfo.RowCount = 8
        Me.TlpDelFamilyApproveInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpDelFamilyApproveInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpDelFamilyApproveInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpDelFamilyApproveInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpDelFamilyApproveInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpDelFamilyApproveInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpDelFamilyApproveInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TlpDelFamilyApproveInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpDelFamilyApproveInfo.Size = New System.Drawing.Size(382, 395)
        Me.TlpDelFamilyApproveInfo.TabIndex = 21
        '
        'lblWarning2
        '
        Me.lblWarning2.AutoSize = True
        Me.lblWarning2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWarning2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblWarning2.Location = New System.Drawing.Point(3, 172)
        Me.lblWarning2.Name = "lblWarning2"
        Me.lblWarning2.Size = New System.Drawing.Size(376, 40)
        Me.lblWarning2.TabIndex = 6
        Me.lblWarning2.Text = "כמו כן יימחקו נתונים וקישורים לתמונות ווידאו"
        Me.lblWarning2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWarning1
        '
        Me.lblWarning1.AutoSize = True
        Me.lblWarning1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWarning1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblWarning1.Location = New System.Drawing.Point(3, 132)
        Me.lblWarning1.Name = "lblWarning1"
        Me.lblWarning1.Size = New System.Drawing.Size(376, 40)
        Me.lblWarning1.TabIndex = 5
        Me.lblWarning1.Text = "המשפחה עם בני המשפחה יימחקו"
        Me.lblWarning1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblDelFamilyName
        '
        Me.LblDelFamilyName.AutoSize = True
        Me.LblDelFamilyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDelFamilyName.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblDelFamilyName.Location = New System.Drawing.Point(3, 92)
        Me.LblDelFamilyName.Name = "LblDelFamilyName"
        Me.LblDelFamilyName.Size = New System.Drawing.Size(376, 40)
        Me.LblDelFamilyName.TabIndex = 4
        Me.LblDelFamilyName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(376, 40)
        Me.Label2.TabIndex = 3
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(376, 52)
        Me.Label1.TabIndex = 2
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpYesNo
        '
        Me.TlpYesNo.ColumnCount = 5
        Me.TlpYesNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpYesNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpYesNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpYesNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpYesNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TlpYesNo.Controls.Add(Me.BtnFamilyApproveDel, 1, 0)
        Me.TlpYesNo.Controls.Add(Me.BtnCancelDelFam, 3, 0)
        Me.TlpYesNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpYesNo.Location = New System.Drawing.Point(3, 255)
        Me.TlpYesNo.Name = "TlpYesNo"
        Me.TlpYesNo.RowCount = 1
        Me.TlpYesNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpYesNo.Size = New System.Drawing.Size(376, 84)
        Me.TlpYesNo.TabIndex = 0
        '
        'BtnCancelDelFam
        '
        Me.BtnCancelDelFam.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnCancelDelFam.BackgroundImage = CType(resources.GetObject("BtnCancelDelFam.BackgroundImage"), System.Drawing.Image)
        Me.BtnCancelDelFam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnCancelDelFam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancelDelFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCancelDelFam.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnCancelDelFam.Location = New System.Drawing.Point(79, 3)
        Me.BtnCancelDelFam.Name = "BtnCancelDelFam"
        Me.BtnCancelDelFam.Size = New System.Drawing.Size(69, 78)
        Me.BtnCancelDelFam.TabIndex = 20
        Me.BtnCancelDelFam.Text = "ביטול"
        Me.BtnCancelDelFam.UseVisualStyleBackColor = False
        '
        'lbl5
        '
        Me.lbl5.AutoSize = True
        Me.lbl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lbl5.Location = New System.Drawing.Point(3, 212)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(376, 40)
        Me.lbl5.TabIndex = 1
        Me.lbl5.Text = "למחיקת התמונות עצמן, הפעל את ניהול קבצים"
        Me.lbl5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TlpExcelExportWait
        '
        Me.TlpExcelExportWait.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpExcelExportWait.ColumnCount = 1
        Me.TlpExcelExportWait.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpExcelExportWait.Controls.Add(Me.lblWait, 0, 1)
        Me.TlpExcelExportWait.Controls.Add(Me.ProgressBar1, 0, 5)
        Me.TlpExcelExportWait.Controls.Add(Me.lblWait2, 0, 3)
        Me.TlpExcelExportWait.Location = New System.Drawing.Point(16, 121)
        Me.TlpExcelExportWait.Name = "TlpExcelExportWait"
        Me.TlpExcelExportWait.RowCount = 7
        Me.TlpExcelExportWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.52632!))
        Me.TlpExcelExportWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.78947!))
        Me.TlpExcelExportWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.52632!))
        Me.TlpExcelExportWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.78947!))
        Me.TlpExcelExportWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.78947!))
        Me.TlpExcelExportWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 21.05263!))
        Me.TlpExcelExportWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.52632!))
        Me.TlpExcelExportWait.Size = New System.Drawing.Size(625, 238)
        Me.TlpExcelExportWait.TabIndex = 21
        Me.TlpExcelExportWait.Visible = False
        '
        'lblWait
        '
        Me.lblWait.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWait.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblWait.Location = New System.Drawing.Point(4, 26)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(617, 36)
        Me.lblWait.TabIndex = 2
        Me.lblWait.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 165)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(617, 42)
        Me.ProgressBar1.TabIndex = 1
        '
        'lblWait2
        '
        Me.lblWait2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWait2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblWait2.Location = New System.Drawing.Point(4, 88)
        Me.lblWait2.Name = "lblWait2"
        Me.lblWait2.Size = New System.Drawing.Size(617, 36)
        Me.lblWait2.TabIndex = 3
        Me.lblWait2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.BtnHome, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'BtnHome
        '
        Me.BtnHome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHome.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnHome.BackgroundImage = CType(resources.GetObject("BtnHome.BackgroundImage"), System.Drawing.Image)
        Me.BtnHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHome.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnHome.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnHome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHome.Location = New System.Drawing.Point(103, 79)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Size = New System.Drawing.Size(94, 18)
        Me.BtnHome.TabIndex = 4
        Me.BtnHome.Text = "Home"
        Me.BtnHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHome.UseVisualStyleBackColor = False
        '
        'BtnInfo
        '
        Me.BtnInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnInfo.BackgroundImage = CType(resources.GetObject("BtnInfo.BackgroundImage"), System.Drawing.Image)
        Me.BtnInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnInfo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnInfo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnInfo.Location = New System.Drawing.Point(19, 27)
        Me.BtnInfo.Name = "BtnInfo"
        Me.BtnInfo.Size = New System.Drawing.Size(10, 18)
        Me.BtnInfo.TabIndex = 14
        Me.BtnInfo.Text = "Help"
        Me.BtnInfo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnInfo.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Button1, 1, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(103, 79)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 18)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Home"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(19, 27)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(10, 18)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "Help"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Frmlist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(797, 591)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpExcelExportWait)
        Me.Controls.Add(Me.TlpDelFamilyApprove)
        Me.Controls.Add(Me.PnlHelp)
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frmlist"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "חלון חיפוש"
        Me.TlpTop.ResumeLayout(False)
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpUp.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TlpReset.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.PnlHelp.ResumeLayout(False)
        Me.TlpDelFamilyApprove.ResumeLayout(False)
        Me.TlpDelFamilyApproveInfo.ResumeLayout(False)
        Me.TlpDelFamilyApproveInfo.PerformLayout()
        Me.TlpYesNo.ResumeLayout(False)
        Me.TlpExcelExportWait.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
    Friend WithEvents TlpUp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents lblExplain As System.Windows.Forms.Label
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents PnlHelp As System.Windows.Forms.Panel
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents BtnFamilyApproveDel As System.Windows.Forms.Button
    Friend WithEvents TlpDelFamilyApprove As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnCancelDelFam As System.Windows.Forms.Button
    Friend WithEvents TlpDelFamilyApproveInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpYesNo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents lblWarning2 As System.Windows.Forms.Label
    Friend WithEvents lblWarning1 As System.Windows.Forms.Label
    Friend WithEvents LblDelFamilyName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TlpExcelExportWait As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblWait As System.Windows.Forms.Label
    Friend WithEvents lblWait2 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents BtnInfo As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnExcel As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TlpReset As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents BtnReset As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
