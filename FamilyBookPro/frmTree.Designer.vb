Partial Class frmTree
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTree))
        Me.BtnCreateTree = New System.Windows.Forms.Button
        Me.TlpMain = New System.Windows.Forms.TableLayoutPanel
        Me.TlpCreateOrClose = New System.Windows.Forms.TableLayoutPanel
        Me.TlpTreePicExamole = New System.Windows.Forms.TableLayoutPanel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Tlp4PicExmp = New System.Windows.Forms.TableLayoutPanel
        Me.PicTree1 = New System.Windows.Forms.PictureBox
        Me.PicTree2 = New System.Windows.Forms.PictureBox
        Me.PicTree4 = New System.Windows.Forms.PictureBox
        Me.PicTree3 = New System.Windows.Forms.PictureBox
        Me.BtnClear = New System.Windows.Forms.Button
        Me.BtnChooseStartupFam = New System.Windows.Forms.Button
        Me.TlpControl = New System.Windows.Forms.TableLayoutPanel
        Me.BtnHome = New System.Windows.Forms.Button
        Me.LblInfo = New System.Windows.Forms.Label
        Me.TlpTreeSize = New System.Windows.Forms.TableLayoutPanel
        Me.lblTreeSize = New System.Windows.Forms.Label
        Me.TlpTreeSizeOpt = New System.Windows.Forms.TableLayoutPanel
        Me.RbtDor1 = New System.Windows.Forms.RadioButton
        Me.RbtDor2 = New System.Windows.Forms.RadioButton
        Me.RbtDor3 = New System.Windows.Forms.RadioButton
        Me.lblSetTree = New System.Windows.Forms.Label
        Me.lblSetPic = New System.Windows.Forms.Label
        Me.TlpR2LSetMain = New System.Windows.Forms.TableLayoutPanel
        Me.TlpR2LSet = New System.Windows.Forms.TableLayoutPanel
        Me.lblRtl = New System.Windows.Forms.Label
        Me.TlpR2LChk = New System.Windows.Forms.TableLayoutPanel
        Me.ChkRtL = New System.Windows.Forms.CheckBox
        Me.OpnFiles = New System.Windows.Forms.OpenFileDialog
        Me.TlpSettings = New System.Windows.Forms.TableLayoutPanel
        Me.ChkParentsL2R = New System.Windows.Forms.CheckBox
        Me.ChkChildL2R = New System.Windows.Forms.CheckBox
        Me.PnlWait = New System.Windows.Forms.Panel
        Me.tlpWait = New System.Windows.Forms.TableLayoutPanel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblWait = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TlpMain.SuspendLayout()
        Me.TlpCreateOrClose.SuspendLayout()
        Me.TlpTreePicExamole.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp4PicExmp.SuspendLayout()
        CType(Me.PicTree1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTree2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTree4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTree3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpControl.SuspendLayout()
        Me.TlpTreeSize.SuspendLayout()
        Me.TlpTreeSizeOpt.SuspendLayout()
        Me.TlpR2LSetMain.SuspendLayout()
        Me.TlpR2LSet.SuspendLayout()
        Me.TlpR2LChk.SuspendLayout()
        Me.TlpSettings.SuspendLayout()
        Me.PnlWait.SuspendLayout()
        Me.tlpWait.SuspendLayout()
        Me.SuspendLayout()
        'BtnCreateTree
        Me.BtnCreateTree.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnCreateTree.BackgroundImage = CType(resources.GetObject("BtnCreateTree.BackgroundImage"), System.Drawing.Image)
        Me.BtnCreateTree.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnCreateTree.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCreateTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCreateTree.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnCreateTree.Location = New System.Drawing.Point(156, 3)
        Me.BtnCreateTree.Name = "BtnCreateTree"
        Me.BtnCreateTree.Size = New System.Drawing.Size(197, 100)
        Me.BtnCreateTree.TabIndex = 0
        Me.BtnCreateTree.Text = "התחל בבניית העץ"
        Me.BtnCreateTree.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCreateTree.UseVisualStyleBackColor = False
        'TlpMain
        Me.TlpMain.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TlpMain.ColumnCount = 1
        Me.TlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpMain.Controls.Add(Me.TlpCreateOrClose, 0, 6)
        Me.TlpMain.Controls.Add(Me.TlpTreePicExamole, 0, 3)
        Me.TlpMain.Controls.Add(Me.TlpControl, 0, 0)
        Me.TlpMain.Controls.Add(Me.TlpTreeSize, 0, 1)
        Me.TlpMain.Controls.Add(Me.lblSetTree, 0, 5)
        Me.TlpMain.Controls.Add(Me.lblSetPic, 0, 2)
        Me.TlpMain.Controls.Add(Me.TlpR2LSetMain, 0, 4)
        Me.TlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpMain.Location = New System.Drawing.Point(0, 0)
        Me.TlpMain.Name = "TlpMain"
        Me.TlpMain.RowCount = 8
        Me.TlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.57543!))
        Me.TlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.069294!))
        Me.TlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 19.98609!))
        Me.TlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.06945!))
        Me.TlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.219856!))
        Me.TlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.07987!))
        Me.TlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
        Me.TlpMain.Size = New System.Drawing.Size(514, 564)
        Me.TlpMain.TabIndex = 1
        'TlpCreateOrClose
        Me.TlpCreateOrClose.ColumnCount = 3
        Me.TlpCreateOrClose.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpCreateOrClose.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpCreateOrClose.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpCreateOrClose.Controls.Add(Me.BtnCreateTree, 1, 0)
        Me.TlpCreateOrClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpCreateOrClose.Location = New System.Drawing.Point(3, 450)
        Me.TlpCreateOrClose.Name = "TlpCreateOrClose"
        Me.TlpCreateOrClose.RowCount = 1
        Me.TlpCreateOrClose.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpCreateOrClose.Size = New System.Drawing.Size(508, 106)
        Me.TlpCreateOrClose.TabIndex = 9
        'TlpTreePicExamole
        Me.TlpTreePicExamole.ColumnCount = 7
        Me.TlpTreePicExamole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.52997!))
        Me.TlpTreePicExamole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.150831!))
        Me.TlpTreePicExamole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.61994!))
        Me.TlpTreePicExamole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.63435!))
        Me.TlpTreePicExamole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.965701!))
        Me.TlpTreePicExamole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.69131!))
        Me.TlpTreePicExamole.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.407895!))
        Me.TlpTreePicExamole.Controls.Add(Me.PictureBox1, 5, 0)
        Me.TlpTreePicExamole.Controls.Add(Me.Tlp4PicExmp, 0, 0)
        Me.TlpTreePicExamole.Controls.Add(Me.BtnClear, 3, 0)
        Me.TlpTreePicExamole.Controls.Add(Me.BtnChooseStartupFam, 2, 0)
        Me.TlpTreePicExamole.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTreePicExamole.Location = New System.Drawing.Point(3, 226)
        Me.TlpTreePicExamole.Name = "TlpTreePicExamole"
        Me.TlpTreePicExamole.RowCount = 1
        Me.TlpTreePicExamole.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTreePicExamole.Size = New System.Drawing.Size(508, 91)
        Me.TlpTreePicExamole.TabIndex = 10
        'PictureBox1
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(12, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(129, 85)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        'Tlp4PicExmp
        Me.Tlp4PicExmp.ColumnCount = 2
        Me.Tlp4PicExmp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Tlp4PicExmp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Tlp4PicExmp.Controls.Add(Me.PicTree1, 1, 0)
        Me.Tlp4PicExmp.Controls.Add(Me.PicTree2, 1, 1)
        Me.Tlp4PicExmp.Controls.Add(Me.PicTree4, 0, 0)
        Me.Tlp4PicExmp.Controls.Add(Me.PicTree3, 0, 1)
        Me.Tlp4PicExmp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tlp4PicExmp.Location = New System.Drawing.Point(361, 3)
        Me.Tlp4PicExmp.Name = "Tlp4PicExmp"
        Me.Tlp4PicExmp.RowCount = 2
        Me.Tlp4PicExmp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Tlp4PicExmp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Tlp4PicExmp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp4PicExmp.Size = New System.Drawing.Size(144, 85)
        Me.Tlp4PicExmp.TabIndex = 4
        'PicTree1
        Me.PicTree1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicTree1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicTree1.Location = New System.Drawing.Point(3, 3)
        Me.PicTree1.Name = "PicTree1"
        Me.PicTree1.Size = New System.Drawing.Size(66, 36)
        Me.PicTree1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicTree1.TabIndex = 0
        Me.PicTree1.TabStop = False
        'PicTree2
        Me.PicTree2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicTree2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicTree2.Location = New System.Drawing.Point(3, 45)
        Me.PicTree2.Name = "PicTree2"
        Me.PicTree2.Size = New System.Drawing.Size(66, 37)
        Me.PicTree2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicTree2.TabIndex = 3
        Me.PicTree2.TabStop = False
        'PicTree4
        Me.PicTree4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicTree4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicTree4.Location = New System.Drawing.Point(75, 3)
        Me.PicTree4.Name = "PicTree4"
        Me.PicTree4.Size = New System.Drawing.Size(66, 36)
        Me.PicTree4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicTree4.TabIndex = 1
        Me.PicTree4.TabStop = False
        'PicTree3
        Me.PicTree3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicTree3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicTree3.Location = New System.Drawing.Point(75, 45)
        Me.PicTree3.Name = "PicTree3"
        Me.PicTree3.Size = New System.Drawing.Size(66, 37)
        Me.PicTree3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicTree3.TabIndex = 2
        Me.PicTree3.TabStop = False
        'BtnClear
        Me.BtnClear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClear.BackgroundImage = CType(resources.GetObject("BtnClear.BackgroundImage"), System.Drawing.Image)
        Me.BtnClear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnClear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BtnClear.Location = New System.Drawing.Point(162, 42)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(48, 46)
        Me.BtnClear.TabIndex = 6
        Me.BtnClear.Text = "נקה"
        Me.BtnClear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnClear.UseVisualStyleBackColor = True
        'BtnChooseStartupFam
        Me.BtnChooseStartupFam.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnChooseStartupFam.BackgroundImage = CType(resources.GetObject("BtnChooseStartupFam.BackgroundImage"), System.Drawing.Image)
        Me.BtnChooseStartupFam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnChooseStartupFam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnChooseStartupFam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnChooseStartupFam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnChooseStartupFam.Location = New System.Drawing.Point(216, 3)
        Me.BtnChooseStartupFam.Name = "BtnChooseStartupFam"
        Me.BtnChooseStartupFam.Size = New System.Drawing.Size(134, 85)
        Me.BtnChooseStartupFam.TabIndex = 4
        Me.BtnChooseStartupFam.Text = "חפש"
        Me.BtnChooseStartupFam.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnChooseStartupFam.UseVisualStyleBackColor = False
        'TlpControl
        Me.TlpControl.ColumnCount = 3
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TlpControl.Controls.Add(Me.BtnHome, 2, 0)
        Me.TlpControl.Controls.Add(Me.LblInfo, 1, 0)
        Me.TlpControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpControl.Location = New System.Drawing.Point(3, 3)
        Me.TlpControl.Name = "TlpControl"
        Me.TlpControl.RowCount = 1
        Me.TlpControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpControl.Size = New System.Drawing.Size(508, 69)
        Me.TlpControl.TabIndex = 11
        'BtnHome
        Me.BtnHome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHome.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnHome.BackgroundImage = CType(resources.GetObject("BtnHome.BackgroundImage"), System.Drawing.Image)
        Me.BtnHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHome.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHome.Location = New System.Drawing.Point(3, 3)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Size = New System.Drawing.Size(64, 63)
        Me.BtnHome.TabIndex = 6
        Me.BtnHome.Text = "בית"
        Me.BtnHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHome.UseVisualStyleBackColor = False
        Me.BtnHome.Visible = False
        'LblInfo
        Me.LblInfo.AutoSize = True
        Me.LblInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblInfo.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblInfo.Location = New System.Drawing.Point(73, 0)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(362, 69)
        Me.LblInfo.TabIndex = 7
        Me.LblInfo.Text = "כותרת"
        Me.LblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TlpTreeSize
        Me.TlpTreeSize.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TlpTreeSize.ColumnCount = 1
        Me.TlpTreeSize.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTreeSize.Controls.Add(Me.lblTreeSize, 0, 0)
        Me.TlpTreeSize.Controls.Add(Me.TlpTreeSizeOpt, 0, 1)
        Me.TlpTreeSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTreeSize.Location = New System.Drawing.Point(3, 78)
        Me.TlpTreeSize.Name = "TlpTreeSize"
        Me.TlpTreeSize.RowCount = 2
        Me.TlpTreeSize.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.00047!))
        Me.TlpTreeSize.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 74.99953!))
        Me.TlpTreeSize.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpTreeSize.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpTreeSize.Size = New System.Drawing.Size(508, 118)
        Me.TlpTreeSize.TabIndex = 14
        'lblTreeSize
        Me.lblTreeSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTreeSize.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTreeSize.Location = New System.Drawing.Point(5, 2)
        Me.lblTreeSize.Name = "lblTreeSize"
        Me.lblTreeSize.Size = New System.Drawing.Size(498, 28)
        Me.lblTreeSize.TabIndex = 9
        Me.lblTreeSize.Text = "קבע את מספר הדורות להצגה בעץ"
        Me.lblTreeSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TlpTreeSizeOpt
        Me.TlpTreeSizeOpt.ColumnCount = 3
        Me.TlpTreeSizeOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpTreeSizeOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpTreeSizeOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpTreeSizeOpt.Controls.Add(Me.RbtDor1, 1, 0)
        Me.TlpTreeSizeOpt.Controls.Add(Me.RbtDor2, 1, 1)
        Me.TlpTreeSizeOpt.Controls.Add(Me.RbtDor3, 1, 2)
        Me.TlpTreeSizeOpt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTreeSizeOpt.Location = New System.Drawing.Point(5, 35)
        Me.TlpTreeSizeOpt.Name = "TlpTreeSizeOpt"
        Me.TlpTreeSizeOpt.RowCount = 3
        Me.TlpTreeSizeOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpTreeSizeOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpTreeSizeOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TlpTreeSizeOpt.Size = New System.Drawing.Size(498, 78)
        Me.TlpTreeSizeOpt.TabIndex = 10
        'RbtDor1
        Me.RbtDor1.AutoSize = True
        Me.RbtDor1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RbtDor1.Location = New System.Drawing.Point(215, 3)
        Me.RbtDor1.Name = "RbtDor1"
        Me.RbtDor1.Size = New System.Drawing.Size(131, 20)
        Me.RbtDor1.TabIndex = 10
        Me.RbtDor1.TabStop = True
        Me.RbtDor1.Text = "תצורת דור אחד"
        Me.RbtDor1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtDor1.UseVisualStyleBackColor = True
        'RbtDor2
        Me.RbtDor2.AutoSize = True
        Me.RbtDor2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RbtDor2.Location = New System.Drawing.Point(207, 29)
        Me.RbtDor2.Name = "RbtDor2"
        Me.RbtDor2.Size = New System.Drawing.Size(139, 20)
        Me.RbtDor2.TabIndex = 11
        Me.RbtDor2.TabStop = True
        Me.RbtDor2.Text = "תצורת שני דורות"
        Me.RbtDor2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtDor2.UseVisualStyleBackColor = True
        'RbtDor3
        Me.RbtDor3.AutoSize = True
        Me.RbtDor3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RbtDor3.Location = New System.Drawing.Point(182, 55)
        Me.RbtDor3.Name = "RbtDor3"
        Me.RbtDor3.Size = New System.Drawing.Size(164, 20)
        Me.RbtDor3.TabIndex = 12
        Me.RbtDor3.TabStop = True
        Me.RbtDor3.Text = "תצורת שלושה דורות"
        Me.RbtDor3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RbtDor3.UseVisualStyleBackColor = True
        'lblSetTree
        Me.lblSetTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSetTree.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSetTree.Location = New System.Drawing.Point(3, 417)
        Me.lblSetTree.Name = "lblSetTree"
        Me.lblSetTree.Size = New System.Drawing.Size(508, 30)
        Me.lblSetTree.TabIndex = 13
        Me.lblSetTree.Text = "לחץ על התחל לבניית העץ"
        Me.lblSetTree.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblSetPic
        Me.lblSetPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSetPic.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSetPic.Location = New System.Drawing.Point(3, 199)
        Me.lblSetPic.Name = "lblSetPic"
        Me.lblSetPic.Size = New System.Drawing.Size(508, 24)
        Me.lblSetPic.TabIndex = 8
        Me.lblSetPic.Text = "קבע תמונת רקע"
        Me.lblSetPic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TlpR2LSetMain
        Me.TlpR2LSetMain.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TlpR2LSetMain.ColumnCount = 1
        Me.TlpR2LSetMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpR2LSetMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpR2LSetMain.Controls.Add(Me.TlpR2LSet, 0, 0)
        Me.TlpR2LSetMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpR2LSetMain.Location = New System.Drawing.Point(3, 323)
        Me.TlpR2LSetMain.Name = "TlpR2LSetMain"
        Me.TlpR2LSetMain.RowCount = 1
        Me.TlpR2LSetMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpR2LSetMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 89.0!))
        Me.TlpR2LSetMain.Size = New System.Drawing.Size(508, 91)
        Me.TlpR2LSetMain.TabIndex = 15
        'TlpR2LSet
        Me.TlpR2LSet.ColumnCount = 1
        Me.TlpR2LSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpR2LSet.Controls.Add(Me.lblRtl, 0, 1)
        Me.TlpR2LSet.Controls.Add(Me.TlpR2LChk, 0, 2)
        Me.TlpR2LSet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpR2LSet.Location = New System.Drawing.Point(5, 5)
        Me.TlpR2LSet.Name = "TlpR2LSet"
        Me.TlpR2LSet.RowCount = 4
        Me.TlpR2LSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpR2LSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpR2LSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpR2LSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TlpR2LSet.Size = New System.Drawing.Size(498, 81)
        Me.TlpR2LSet.TabIndex = 16
        'lblRtl
        Me.lblRtl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRtl.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblRtl.Location = New System.Drawing.Point(3, 8)
        Me.lblRtl.Name = "lblRtl"
        Me.lblRtl.Size = New System.Drawing.Size(492, 32)
        Me.lblRtl.TabIndex = 14
        Me.lblRtl.Text = "ימין לשמאל"
        Me.lblRtl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TlpR2LChk
        Me.TlpR2LChk.ColumnCount = 3
        Me.TlpR2LChk.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpR2LChk.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpR2LChk.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TlpR2LChk.Controls.Add(Me.ChkRtL, 1, 0)
        Me.TlpR2LChk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpR2LChk.Location = New System.Drawing.Point(3, 43)
        Me.TlpR2LChk.Name = "TlpR2LChk"
        Me.TlpR2LChk.RowCount = 1
        Me.TlpR2LChk.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpR2LChk.Size = New System.Drawing.Size(492, 26)
        Me.TlpR2LChk.TabIndex = 15
        'ChkRtL
        Me.ChkRtL.AutoSize = True
        Me.ChkRtL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkRtL.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkRtL.Location = New System.Drawing.Point(152, 3)
        Me.ChkRtL.Name = "ChkRtL"
        Me.ChkRtL.Size = New System.Drawing.Size(190, 20)
        Me.ChkRtL.TabIndex = 1
        Me.ChkRtL.Text = "הצג עץ מימין לשמאל"
        Me.ChkRtL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkRtL.UseVisualStyleBackColor = True
        'OpnFiles
        Me.OpnFiles.FileName = "OpenFiles"
        Me.OpnFiles.Multiselect = True
        'TlpSettings
        Me.TlpSettings.ColumnCount = 1
        Me.TlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpSettings.Controls.Add(Me.ChkParentsL2R, 0, 0)
        Me.TlpSettings.Location = New System.Drawing.Point(0, 0)
        Me.TlpSettings.Name = "TlpSettings"
        Me.TlpSettings.RowCount = 2
        Me.TlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpSettings.Size = New System.Drawing.Size(200, 100)
        Me.TlpSettings.TabIndex = 0
        'ChkParentsL2R
        Me.ChkParentsL2R.AutoSize = True
        Me.ChkParentsL2R.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkParentsL2R.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkParentsL2R.Location = New System.Drawing.Point(3, 3)
        Me.ChkParentsL2R.Name = "ChkParentsL2R"
        Me.ChkParentsL2R.Size = New System.Drawing.Size(194, 14)
        Me.ChkParentsL2R.TabIndex = 0
        Me.ChkParentsL2R.Text = "הצג הורים מימין למשמאל = אבא ואמא"
        Me.ChkParentsL2R.UseVisualStyleBackColor = True
        'ChkChildL2R
        Me.ChkChildL2R.AutoSize = True
        Me.ChkChildL2R.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkChildL2R.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkChildL2R.Location = New System.Drawing.Point(3, 6)
        Me.ChkChildL2R.Name = "ChkChildL2R"
        Me.ChkChildL2R.Size = New System.Drawing.Size(329, 1)
        Me.ChkChildL2R.TabIndex = 1
        Me.ChkChildL2R.Text = "הצג ילדים מימין לשמאל = ילד ראשון, שני וכדומה"
        Me.ChkChildL2R.UseVisualStyleBackColor = True
        'PnlWait
        Me.PnlWait.BackColor = System.Drawing.Color.LightSkyBlue
        Me.PnlWait.Controls.Add(Me.tlpWait)
        Me.PnlWait.Location = New System.Drawing.Point(272, 61)
        Me.PnlWait.Name = "PnlWait"
        Me.PnlWait.Size = New System.Drawing.Size(271, 207)
        Me.PnlWait.TabIndex = 2
        Me.PnlWait.Visible = False
        'tlpWait
        Me.tlpWait.ColumnCount = 3
        Me.tlpWait.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpWait.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.tlpWait.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpWait.Controls.Add(Me.lblStatus, 1, 1)
        Me.tlpWait.Controls.Add(Me.ProgressBar1, 1, 2)
        Me.tlpWait.Controls.Add(Me.lblWait, 1, 3)
        Me.tlpWait.Location = New System.Drawing.Point(21, 21)
        Me.tlpWait.Name = "tlpWait"
        Me.tlpWait.RowCount = 4
        Me.tlpWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpWait.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpWait.Size = New System.Drawing.Size(219, 160)
        Me.tlpWait.TabIndex = 0
        'lblStatus
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(26, 36)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(169, 36)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "lblStatus"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'ProgressBar1
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(26, 82)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(169, 30)
        Me.ProgressBar1.TabIndex = 1
        'lblWait
        Me.lblWait.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWait.AutoSize = True
        Me.lblWait.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblWait.Location = New System.Drawing.Point(26, 122)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(169, 19)
        Me.lblWait.TabIndex = 2
        Me.lblWait.Text = "המתן..."
        Me.lblWait.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Timer1
        Me.Timer1.Enabled = True
        'frmTree
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(514, 564)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlWait)
        Me.Controls.Add(Me.TlpMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTree"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "הגדרות לבניית העץ המשפחתי"
        Me.TlpMain.ResumeLayout(False)
        Me.TlpCreateOrClose.ResumeLayout(False)
        Me.TlpTreePicExamole.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp4PicExmp.ResumeLayout(False)
        CType(Me.PicTree1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTree2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTree4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTree3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpControl.ResumeLayout(False)
        Me.TlpControl.PerformLayout()
        Me.TlpTreeSize.ResumeLayout(False)
        Me.TlpTreeSizeOpt.ResumeLayout(False)
        Me.TlpTreeSizeOpt.PerformLayout()
        Me.TlpR2LSetMain.ResumeLayout(False)
        Me.TlpR2LSet.ResumeLayout(False)
        Me.TlpR2LChk.ResumeLayout(False)
        Me.TlpR2LChk.PerformLayout()
        Me.TlpSettings.ResumeLayout(False)
        Me.TlpSettings.PerformLayout()
        Me.PnlWait.ResumeLayout(False)
        Me.tlpWait.ResumeLayout(False)
        Me.tlpWait.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
