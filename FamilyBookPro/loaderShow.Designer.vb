<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class loaderShow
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel
        Me.lblMessageOnlyTop = New System.Windows.Forms.Label
        Me.lblMessageOnly = New System.Windows.Forms.Label
        Me.TlpTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlpTop
        '
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.lblMessageOnlyTop, 0, 0)
        Me.TlpTop.Controls.Add(Me.lblMessageOnly, 0, 1)
        Me.TlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 2
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TlpTop.TabIndex = 0
        '
        'lblMessageOnlyTop
        '
        Me.lblMessageOnlyTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessageOnlyTop.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMessageOnlyTop.Name = "lblMessageOnlyTop"
        Me.lblMessageOnlyTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMessageOnly
        '
        Me.lblMessageOnly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessageOnly.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMessageOnly.Name = "lblMessageOnly"
        Me.lblMessageOnly.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'loaderShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(607, 170)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "loaderShow"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.TlpTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblMessageOnlyTop As System.Windows.Forms.Label
    Friend WithEvents lblMessageOnly As System.Windows.Forms.Label
End Class
