<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirsSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirsSearch))
        Me.opnfiles = New System.Windows.Forms.OpenFileDialog()
        Me.TlpTop = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpSearch = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnSearchManual = New System.Windows.Forms.Button()
        Me.BtnSearchAuto = New System.Windows.Forms.Button()
        Me.BtnStop = New System.Windows.Forms.Button()
        Me.lblError = New System.Windows.Forms.Label()
        Me.LblWhatToDo = New System.Windows.Forms.Label()
        Me.LblSearchIn = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TlpControl = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.BtnEnd = New System.Windows.Forms.Button()
        Me.lblFilesMiss = New System.Windows.Forms.Label()
        Me.TlpTop.SuspendLayout()
        Me.TlpSearch.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TlpControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'opnfiles
        '
        Me.opnfiles.Multiselect = True
        '
        'TlpTop
        '
        Me.TlpTop.ColumnCount = 1
        Me.TlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpTop.Controls.Add(Me.TlpSearch, 0, 2)
        Me.TlpTop.Controls.Add(Me.TlpControl, 0, 0)
        Me.TlpTop.Controls.Add(Me.lblFilesMiss, 0, 1)
        Me.TlpTop.Location = New System.Drawing.Point(12, 12)
        Me.TlpTop.Name = "TlpTop"
        Me.TlpTop.RowCount = 3
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 22.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 64.0!))
        Me.TlpTop.Size = New System.Drawing.Size(573, 347)
        Me.TlpTop.TabIndex = 1
        '
        'TlpSearch
        '
        Me.TlpSearch.ColumnCount = 1
        Me.TlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSearch.Controls.Add(Me.TableLayoutPanel4, 0, 1)
        Me.TlpSearch.Controls.Add(Me.LblWhatToDo, 0, 0)
        Me.TlpSearch.Controls.Add(Me.LblSearchIn, 0, 3)
        Me.TlpSearch.Controls.Add(Me.ListBox1, 0, 2)
        Me.TlpSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSearch.Location = New System.Drawing.Point(3, 127)
        Me.TlpSearch.Name = "TlpSearch"
        Me.TlpSearch.RowCount = 4
        Me.TlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.0!))
        Me.TlpSearch.Size = New System.Drawing.Size(567, 217)
        Me.TlpSearch.TabIndex = 4
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 5
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.BtnSearchManual, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.BtnSearchAuto, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.BtnStop, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblError, 2, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 20)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(561, 69)
        Me.TableLayoutPanel4.TabIndex = 1
        '
        'BtnSearchManual
        '
        Me.BtnSearchManual.BackgroundImage = CType(resources.GetObject("BtnSearchManual.BackgroundImage"), System.Drawing.Image)
        Me.BtnSearchManual.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnSearchManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSearchManual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSearchManual.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSearchManual.Location = New System.Drawing.Point(452, 3)
        Me.BtnSearchManual.Name = "BtnSearchManual"
        Me.BtnSearchManual.Size = New System.Drawing.Size(106, 63)
        Me.BtnSearchManual.TabIndex = 0
        Me.BtnSearchManual.Text = "חיפוש ידני"
        Me.BtnSearchManual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSearchManual.UseVisualStyleBackColor = True
        '
        'BtnSearchAuto
        '
        Me.BtnSearchAuto.BackgroundImage = CType(resources.GetObject("BtnSearchAuto.BackgroundImage"), System.Drawing.Image)
        Me.BtnSearchAuto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnSearchAuto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSearchAuto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSearchAuto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnSearchAuto.Location = New System.Drawing.Point(340, 3)
        Me.BtnSearchAuto.Name = "BtnSearchAuto"
        Me.BtnSearchAuto.Size = New System.Drawing.Size(106, 63)
        Me.BtnSearchAuto.TabIndex = 1
        Me.BtnSearchAuto.Text = "חיפוש אוטומטי"
        Me.BtnSearchAuto.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSearchAuto.UseVisualStyleBackColor = True
        '
        'BtnStop
        '
        Me.BtnStop.BackgroundImage = CType(resources.GetObject("BtnStop.BackgroundImage"), System.Drawing.Image)
        Me.BtnStop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnStop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnStop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnStop.Location = New System.Drawing.Point(3, 3)
        Me.BtnStop.Name = "BtnStop"
        Me.BtnStop.Size = New System.Drawing.Size(79, 63)
        Me.BtnStop.TabIndex = 2
        Me.BtnStop.Text = "עצור"
        Me.BtnStop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnStop.UseVisualStyleBackColor = True
        Me.BtnStop.Visible = False
        '
        'lblError
        '
        Me.lblError.AutoSize = True
        Me.lblError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblError.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblError.Location = New System.Drawing.Point(116, 0)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(218, 69)
        Me.lblError.TabIndex = 3
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblWhatToDo
        '
        Me.LblWhatToDo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LblWhatToDo.Location = New System.Drawing.Point(347, 0)
        Me.LblWhatToDo.Name = "LblWhatToDo"
        Me.LblWhatToDo.Size = New System.Drawing.Size(217, 12)
        Me.LblWhatToDo.TabIndex = 2
        Me.LblWhatToDo.Text = "בחר איך לחפש"
        '
        'LblSearchIn
        '
        Me.LblSearchIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblSearchIn.Location = New System.Drawing.Point(3, 200)
        Me.LblSearchIn.Name = "LblSearchIn"
        Me.LblSearchIn.Size = New System.Drawing.Size(561, 17)
        Me.LblSearchIn.TabIndex = 2
        Me.LblSearchIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(3, 95)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(561, 95)
        Me.ListBox1.TabIndex = 3
        '
        'TlpControl
        '
        Me.TlpControl.ColumnCount = 3
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.0!))
        Me.TlpControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TlpControl.Controls.Add(Me.Label1, 1, 0)
        Me.TlpControl.Controls.Add(Me.ComboBox1, 2, 0)
        Me.TlpControl.Controls.Add(Me.BtnEnd, 0, 0)
        Me.TlpControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpControl.Location = New System.Drawing.Point(3, 3)
        Me.TlpControl.Name = "TlpControl"
        Me.TlpControl.RowCount = 1
        Me.TlpControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpControl.Size = New System.Drawing.Size(567, 70)
        Me.TlpControl.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("David", 42.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(72, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(424, 70)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "FamilyBookPro"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(3, 36)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(63, 31)
        Me.ComboBox1.TabIndex = 5
        '
        'BtnEnd
        '
        Me.BtnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnEnd.BackColor = System.Drawing.Color.Salmon
        Me.BtnEnd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEnd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEnd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.BtnEnd.Image = CType(resources.GetObject("BtnEnd.Image"), System.Drawing.Image)
        Me.BtnEnd.Location = New System.Drawing.Point(502, 10)
        Me.BtnEnd.Name = "BtnEnd"
        Me.BtnEnd.Size = New System.Drawing.Size(62, 57)
        Me.BtnEnd.TabIndex = 3
        Me.BtnEnd.Text = "End"
        Me.BtnEnd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnEnd.UseVisualStyleBackColor = False
        '
        'lblFilesMiss
        '
        Me.lblFilesMiss.AutoSize = True
        Me.lblFilesMiss.BackColor = System.Drawing.Color.OrangeRed
        Me.lblFilesMiss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFilesMiss.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblFilesMiss.Location = New System.Drawing.Point(3, 76)
        Me.lblFilesMiss.Name = "lblFilesMiss"
        Me.lblFilesMiss.Size = New System.Drawing.Size(567, 48)
        Me.lblFilesMiss.TabIndex = 2
        Me.lblFilesMiss.Text = "הבעיה"
        Me.lblFilesMiss.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmFirsSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(597, 371)
        Me.ControlBox = False
        Me.Controls.Add(Me.TlpTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFirsSearch"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TlpTop.ResumeLayout(False)
        Me.TlpTop.PerformLayout()
        Me.TlpSearch.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TlpControl.ResumeLayout(False)
        Me.TlpControl.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents opnfiles As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpSearch As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnSearchManual As System.Windows.Forms.Button
    Friend WithEvents BtnSearchAuto As System.Windows.Forms.Button
    Friend WithEvents BtnStop As System.Windows.Forms.Button
    Friend WithEvents LblWhatToDo As System.Windows.Forms.Label
    Friend WithEvents LblSearchIn As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TlpControl As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnEnd As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFilesMiss As System.Windows.Forms.Label
    Friend WithEvents lblError As System.Windows.Forms.Label

End Class
