<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPicSubject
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPicSubject))
        Me.tlpUp = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnHome = New System.Windows.Forms.Button()
        Me.TlpPicSubjects = New System.Windows.Forms.TableLayoutPanel()
        Me.dtg = New System.Windows.Forms.DataGridView()
        Me.tlpSave = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.TlpTxt = New System.Windows.Forms.TableLayoutPanel()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblSubjectList = New System.Windows.Forms.Label()
        Me.tlpUp.SuspendLayout()
        Me.TlpPicSubjects.SuspendLayout()
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpSave.SuspendLayout()
        Me.TlpTxt.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpUp
        '
        Me.tlpUp.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.tlpUp.ColumnCount = 5
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpUp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpUp.Controls.Add(Me.BtnHome, 4, 0)
        Me.tlpUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpUp.Location = New System.Drawing.Point(3, 3)
        Me.tlpUp.Name = "tlpUp"
        Me.tlpUp.RowCount = 1
        Me.tlpUp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpUp.Size = New System.Drawing.Size(388, 69)
        Me.tlpUp.TabIndex = 0
        '
        'BtnHome
        '
        Me.BtnHome.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnHome.BackgroundImage = CType(resources.GetObject("BtnHome.BackgroundImage"), System.Drawing.Image)
        Me.BtnHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnHome.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.BtnHome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnHome.Location = New System.Drawing.Point(3, 3)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Size = New System.Drawing.Size(64, 63)
        Me.BtnHome.TabIndex = 8
        Me.BtnHome.Text = "Home"
        Me.BtnHome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnHome.UseVisualStyleBackColor = False
        '
        'TlpPicSubjects
        '
        Me.TlpPicSubjects.ColumnCount = 1
        Me.TlpPicSubjects.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpPicSubjects.Controls.Add(Me.tlpUp, 0, 0)
        Me.TlpPicSubjects.Controls.Add(Me.dtg, 0, 2)
        Me.TlpPicSubjects.Controls.Add(Me.tlpSave, 0, 3)
        Me.TlpPicSubjects.Controls.Add(Me.lblSubjectList, 0, 1)
        Me.TlpPicSubjects.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPicSubjects.Location = New System.Drawing.Point(0, 0)
        Me.TlpPicSubjects.Name = "TlpPicSubjects"
        Me.TlpPicSubjects.RowCount = 5
        Me.TlpPicSubjects.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TlpPicSubjects.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.339999!))
        Me.TlpPicSubjects.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 91.00544!))
        Me.TlpPicSubjects.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TlpPicSubjects.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 0.6545671!))
        Me.TlpPicSubjects.Size = New System.Drawing.Size(394, 576)
        Me.TlpPicSubjects.TabIndex = 0
        '
        'dtg
        '
        Me.dtg.AllowUserToAddRows = False
        Me.dtg.AllowUserToDeleteRows = False
        Me.dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtg.Location = New System.Drawing.Point(3, 113)
        Me.dtg.MultiSelect = False
        Me.dtg.Name = "dtg"
        Me.dtg.ReadOnly = True
        Me.dtg.Size = New System.Drawing.Size(388, 381)
        Me.dtg.TabIndex = 2
        '
        'tlpSave
        '
        Me.tlpSave.ColumnCount = 3
        Me.tlpSave.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpSave.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSave.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpSave.Controls.Add(Me.BtnAdd, 0, 0)
        Me.tlpSave.Controls.Add(Me.BtnSave, 2, 0)
        Me.tlpSave.Controls.Add(Me.TlpTxt, 1, 0)
        Me.tlpSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpSave.Location = New System.Drawing.Point(3, 500)
        Me.tlpSave.Name = "tlpSave"
        Me.tlpSave.RowCount = 1
        Me.tlpSave.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSave.Size = New System.Drawing.Size(388, 69)
        Me.tlpSave.TabIndex = 3
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.BtnAdd.BackgroundImage = CType(resources.GetObject("BtnAdd.BackgroundImage"), System.Drawing.Image)
        Me.BtnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAdd.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(314, 3)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(71, 63)
        Me.BtnAdd.TabIndex = 13
        Me.BtnAdd.Text = "חדש"
        Me.BtnAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAdd.UseVisualStyleBackColor = False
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
        Me.BtnSave.Size = New System.Drawing.Size(111, 63)
        Me.BtnSave.TabIndex = 11
        Me.BtnSave.Text = "עדכון"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSave.UseVisualStyleBackColor = False
        Me.BtnSave.Visible = False
        '
        'TlpTxt
        '
        Me.TlpTxt.ColumnCount = 1
        Me.TlpTxt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTxt.Controls.Add(Me.txtSubject, 0, 1)
        Me.TlpTxt.Controls.Add(Me.lblName, 0, 0)
        Me.TlpTxt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTxt.Location = New System.Drawing.Point(120, 3)
        Me.TlpTxt.Name = "TlpTxt"
        Me.TlpTxt.RowCount = 2
        Me.TlpTxt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpTxt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpTxt.Size = New System.Drawing.Size(188, 63)
        Me.TlpTxt.TabIndex = 12
        Me.TlpTxt.Visible = False
        '
        'txtSubject
        '
        Me.txtSubject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSubject.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtSubject.Location = New System.Drawing.Point(3, 28)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(182, 26)
        Me.txtSubject.TabIndex = 1
        '
        'lblName
        '
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblName.Location = New System.Drawing.Point(3, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(182, 25)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "שם הנושא"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubjectList
        '
        Me.lblSubjectList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubjectList.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblSubjectList.Location = New System.Drawing.Point(3, 75)
        Me.lblSubjectList.Name = "lblSubjectList"
        Me.lblSubjectList.Size = New System.Drawing.Size(388, 35)
        Me.lblSubjectList.TabIndex = 4
        Me.lblSubjectList.Text = "רשימת הנושאים"
        Me.lblSubjectList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPicSubject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(394, 576)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpPicSubjects)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPicSubject"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmPicSubject"
        Me.tlpUp.ResumeLayout(False)
        Me.TlpPicSubjects.ResumeLayout(False)
        CType(Me.dtg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpSave.ResumeLayout(False)
        Me.TlpTxt.ResumeLayout(False)
        Me.TlpTxt.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpUp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents TlpPicSubjects As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
    Friend WithEvents tlpSave As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TlpTxt As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblSubjectList As System.Windows.Forms.Label
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
End Class
