<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMp3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMp3))
        Me.MediaAudio = New AxWMPLib.AxWindowsMediaPlayer
        Me.tmrMusic = New System.Windows.Forms.Timer(Me.components)
        CType(Me.MediaAudio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MediaAudio
        '
        Me.MediaAudio.Enabled = True
        Me.MediaAudio.Location = New System.Drawing.Point(58, 61)
        Me.MediaAudio.Name = "MediaAudio"
        Me.MediaAudio.OcxState = CType(resources.GetObject("MediaAudio.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MediaAudio.Size = New System.Drawing.Size(92, 86)
        Me.MediaAudio.TabIndex = 3
        '
        'tmrMusic
        '
        Me.tmrMusic.Interval = 1000
        '
        'frmMp3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.MediaAudio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMp3"
        Me.ShowInTaskbar = False
        Me.Text = "frmMp3"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.MediaAudio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MediaAudio As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents tmrMusic As System.Windows.Forms.Timer
End Class
