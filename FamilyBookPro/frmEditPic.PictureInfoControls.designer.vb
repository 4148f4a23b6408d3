Partial Class frmEditPic
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents tlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpUp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnAddPic As System.Windows.Forms.Button
    Friend WithEvents BtnEditPic As System.Windows.Forms.Button
    Friend WithEvents OpnFiles As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TlpEditPic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpPicEdit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpPicInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblPicNameText As System.Windows.Forms.Label
    Friend WithEvents TlpPicInfoIn As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TxtPicDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblPicTitle As System.Windows.Forms.Label
    Friend WithEvents LblPicDescribe As System.Windows.Forms.Label
    Friend WithEvents LblPicDate As System.Windows.Forms.Label
    Friend WithEvents LblPicPeriod As System.Windows.Forms.Label
    Friend WithEvents LblPicAge As System.Windows.Forms.Label
    Friend WithEvents TxtPicTitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtPicDescribe As System.Windows.Forms.TextBox
    Friend WithEvents TxtPicPeriod As System.Windows.Forms.TextBox
    Friend WithEvents TxtPicAge As System.Windows.Forms.TextBox
    Friend WithEvents CmbCategory1 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCategory2 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCategory3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSubject1 As System.Windows.Forms.Label
    Friend WithEvents lblSubject2 As System.Windows.Forms.Label
    Friend WithEvents lblSubject3 As System.Windows.Forms.Label
    Friend WithEvents ChkPicDef As System.Windows.Forms.CheckBox
    Friend WithEvents TlpPic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnLockTitle As System.Windows.Forms.Button
    Friend WithEvents BtnLockSubject3 As System.Windows.Forms.Button
    Friend WithEvents BtnLockSubject2 As System.Windows.Forms.Button
    Friend WithEvents BtnLockSubject1 As System.Windows.Forms.Button
    Friend WithEvents BtnLockAge As System.Windows.Forms.Button
    Friend WithEvents BtnLockPeriod As System.Windows.Forms.Button
    Friend WithEvents BtnLockDate As System.Windows.Forms.Button
    Friend WithEvents BtnLockDescribe As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents LblMessage As System.Windows.Forms.Label
    Friend WithEvents TlpDtg As System.Windows.Forms.TableLayoutPanel
End Class
