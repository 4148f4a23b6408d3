<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVideo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVideo))
        Me.TlpVid = New System.Windows.Forms.TableLayoutPanel
        Me.BtnVideoClose = New System.Windows.Forms.Button
        Me.lstVid = New System.Windows.Forms.ListBox
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer
        Me.lblVid = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrVideo = New System.Windows.Forms.Timer(Me.components)
        Me.TlpVid.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlpVid
        '
        Me.TlpVid.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpVid.ColumnCount = 2
        Me.TlpVid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpVid.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpVid.Controls.Add(Me.BtnVideoClose, 0, 1)
        Me.TlpVid.Controls.Add(Me.lstVid, 0, 0)
        Me.TlpVid.Controls.Add(Me.AxWindowsMediaPlayer1, 1, 0)
        Me.TlpVid.Controls.Add(Me.lblVid, 1, 1)
        Me.TlpVid.Location = New System.Drawing.Point(100, 97)
        Me.TlpVid.Name = "TlpVid"
        Me.TlpVid.RowCount = 2
        Me.TlpVid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 89.0!))
        Me.TlpVid.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.0!))
        Me.TlpVid.Size = New System.Drawing.Size(195, 188)
        Me.TlpVid.TabIndex = 1
        '
        'BtnVideoClose
        '
        Me.BtnVideoClose.BackColor = System.Drawing.Color.DarkSalmon
        Me.BtnVideoClose.BackgroundImage = CType(resources.GetObject("BtnVideoClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnVideoClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnVideoClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnVideoClose.Location = New System.Drawing.Point(157, 169)
        Me.BtnVideoClose.Name = "BtnVideoClose"
        Me.BtnVideoClose.Size = New System.Drawing.Size(34, 15)
        Me.BtnVideoClose.TabIndex = 9
        Me.BtnVideoClose.UseVisualStyleBackColor = False
        '
        'lstVid
        '
        Me.lstVid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstVid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lstVid.FormattingEnabled = True
        Me.lstVid.Location = New System.Drawing.Point(157, 4)
        Me.lstVid.Name = "lstVid"
        Me.lstVid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstVid.Size = New System.Drawing.Size(34, 147)
        Me.lstVid.TabIndex = 3
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(4, 4)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(146, 158)
        Me.AxWindowsMediaPlayer1.TabIndex = 7
        '
        'lblVid
        '
        Me.lblVid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblVid.Location = New System.Drawing.Point(4, 166)
        Me.lblVid.Name = "lblVid"
        Me.lblVid.Size = New System.Drawing.Size(146, 21)
        Me.lblVid.TabIndex = 10
        Me.lblVid.Text = "בחר קטע מהרשימה"
        Me.lblVid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrVideo
        '
        Me.tmrVideo.Interval = 1000
        '
        'frmVideo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(395, 383)
        Me.Controls.Add(Me.TlpVid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmVideo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.Text = "frmVideo"
        Me.TlpVid.ResumeLayout(False)
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TlpVid As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lstVid As System.Windows.Forms.ListBox
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnVideoClose As System.Windows.Forms.Button
    Friend WithEvents lblVid As System.Windows.Forms.Label
    Friend WithEvents tmrVideo As System.Windows.Forms.Timer
End Class
