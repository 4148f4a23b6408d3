<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirstLang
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirstLang))
        Me.Pnl = New System.Windows.Forms.Panel
        Me.TlpLang = New System.Windows.Forms.TableLayoutPanel
        Me.Button1 = New System.Windows.Forms.Button
        Me.BtnLangHeb = New System.Windows.Forms.Button
        Me.BtnLangEng = New System.Windows.Forms.Button
        Me.LblLangEnglish = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ChkHebDates = New System.Windows.Forms.CheckBox
        Me.Pnl.SuspendLayout()
        Me.TlpLang.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pnl
        '
        Me.Pnl.BackgroundImage = CType(resources.GetObject("Pnl.BackgroundImage"), System.Drawing.Image)
        Me.Pnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Pnl.Controls.Add(Me.TlpLang)
        Me.Pnl.Location = New System.Drawing.Point(7, 8)
        Me.Pnl.Name = "Pnl"
        Me.Pnl.Size = New System.Drawing.Size(567, 348)
        Me.Pnl.TabIndex = 0
        '
        'TlpLang
        '
        Me.TlpLang.BackColor = System.Drawing.Color.Transparent
        Me.TlpLang.ColumnCount = 7
        Me.TlpLang.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TlpLang.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TlpLang.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.66667!))
        Me.TlpLang.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.TlpLang.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.66667!))
        Me.TlpLang.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TlpLang.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TlpLang.Controls.Add(Me.Button1, 5, 5)
        Me.TlpLang.Controls.Add(Me.BtnLangHeb, 3, 4)
        Me.TlpLang.Controls.Add(Me.BtnLangEng, 3, 2)
        Me.TlpLang.Controls.Add(Me.LblLangEnglish, 3, 1)
        Me.TlpLang.Controls.Add(Me.Label3, 3, 3)
        Me.TlpLang.Controls.Add(Me.ChkHebDates, 4, 2)
        Me.TlpLang.Location = New System.Drawing.Point(8, 8)
        Me.TlpLang.Name = "TlpLang"
        Me.TlpLang.RowCount = 6
        Me.TlpLang.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.64647!))
        Me.TlpLang.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.10101!))
        Me.TlpLang.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.25253!))
        Me.TlpLang.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.10101!))
        Me.TlpLang.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.25253!))
        Me.TlpLang.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.64647!))
        Me.TlpLang.Size = New System.Drawing.Size(519, 296)
        Me.TlpLang.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Salmon
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(22, 252)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(54, 41)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "End"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'BtnLangHeb
        '
        Me.BtnLangHeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.BtnLangHeb.BackgroundImage = CType(resources.GetObject("BtnLangHeb.BackgroundImage"), System.Drawing.Image)
        Me.BtnLangHeb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnLangHeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLangHeb.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnLangHeb.ForeColor = System.Drawing.Color.Black
        Me.BtnLangHeb.Location = New System.Drawing.Point(198, 178)
        Me.BtnLangHeb.Name = "BtnLangHeb"
        Me.BtnLangHeb.Size = New System.Drawing.Size(125, 68)
        Me.BtnLangHeb.TabIndex = 0
        Me.BtnLangHeb.Text = "עברית"
        Me.BtnLangHeb.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnLangHeb.UseVisualStyleBackColor = True
        '
        'BtnLangEng
        '
        Me.BtnLangEng.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.BtnLangEng.BackgroundImage = CType(resources.GetObject("BtnLangEng.BackgroundImage"), System.Drawing.Image)
        Me.BtnLangEng.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnLangEng.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLangEng.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnLangEng.Location = New System.Drawing.Point(199, 75)
        Me.BtnLangEng.Name = "BtnLangEng"
        Me.BtnLangEng.Size = New System.Drawing.Size(122, 68)
        Me.BtnLangEng.TabIndex = 1
        Me.BtnLangEng.Text = "English"
        Me.BtnLangEng.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnLangEng.UseVisualStyleBackColor = True
        '
        'LblLangEnglish
        '
        Me.LblLangEnglish.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblLangEnglish.AutoSize = True
        Me.LblLangEnglish.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblLangEnglish.Location = New System.Drawing.Point(173, 54)
        Me.LblLangEnglish.Name = "LblLangEnglish"
        Me.LblLangEnglish.Size = New System.Drawing.Size(174, 18)
        Me.LblLangEnglish.TabIndex = 2
        Me.LblLangEnglish.Text = "Show In English"
        Me.LblLangEnglish.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.Location = New System.Drawing.Point(173, 157)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(174, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "הצג בעברית"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ChkHebDates
        '
        Me.ChkHebDates.AutoSize = True
        Me.ChkHebDates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkHebDates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ChkHebDates.Location = New System.Drawing.Point(82, 75)
        Me.ChkHebDates.Name = "ChkHebDates"
        Me.ChkHebDates.Size = New System.Drawing.Size(85, 68)
        Me.ChkHebDates.TabIndex = 5
        Me.ChkHebDates.Text = "Show Hebrew Dates"
        Me.ChkHebDates.UseVisualStyleBackColor = True
        '
        'frmFirstLang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(597, 371)
        Me.ControlBox = False
        Me.Controls.Add(Me.Pnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFirstLang"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Pnl.ResumeLayout(False)
        Me.TlpLang.ResumeLayout(False)
        Me.TlpLang.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pnl As System.Windows.Forms.Panel
    Friend WithEvents TlpLang As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BtnLangHeb As System.Windows.Forms.Button
    Friend WithEvents BtnLangEng As System.Windows.Forms.Button
    Friend WithEvents LblLangEnglish As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ChkHebDates As System.Windows.Forms.CheckBox
End Class
