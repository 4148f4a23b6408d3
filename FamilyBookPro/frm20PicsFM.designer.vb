Partial Class frm20Pics
    Inherits System.Windows.Forms.Form

    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tbl20 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpLeft As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tlpControl As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpControlsAdd As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnRun As System.Windows.Forms.Button
    Friend WithEvents BtnBack As System.Windows.Forms.Button
    Friend WithEvents BtnForward As System.Windows.Forms.Button
    Friend WithEvents BtnBigger As System.Windows.Forms.Button
    Friend WithEvents BtnSmaller As System.Windows.Forms.Button
    Friend WithEvents PnlBigPic As System.Windows.Forms.Panel
    Friend WithEvents PicBig As System.Windows.Forms.PictureBox
    Friend WithEvents BtnRelease As System.Windows.Forms.Button
    Friend WithEvents LblCount As System.Windows.Forms.Label
    Friend WithEvents TlpPicInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpPicInfoIn As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblPicNameText As System.Windows.Forms.Label
    Friend WithEvents LblPicTitle As System.Windows.Forms.Label
    Friend WithEvents LblPicDescribe As System.Windows.Forms.Label
    Friend WithEvents LblPicDate As System.Windows.Forms.Label
    Friend WithEvents LblPicPeriod As System.Windows.Forms.Label
    Friend WithEvents LblPicAge As System.Windows.Forms.Label
    Friend WithEvents ChkPicDef As System.Windows.Forms.CheckBox
    Friend WithEvents LblUserFullName As System.Windows.Forms.Label
    Friend WithEvents TlpPicEdit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnPicUpdate As System.Windows.Forms.Button
    Friend WithEvents TxtPicTitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtPicDescribe As System.Windows.Forms.TextBox
    Friend WithEvents TxtPicPeriod As System.Windows.Forms.TextBox
    Friend WithEvents TxtPicAge As System.Windows.Forms.TextBox
    Friend WithEvents CmbCategory1 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCategory2 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCategory3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSubject1 As System.Windows.Forms.Label
End Class
