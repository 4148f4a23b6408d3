Partial Class frmTop
    Inherits System.Windows.Forms.Form

    Friend WithEvents PnlSettings As System.Windows.Forms.Panel
    Friend WithEvents BtnSettings As System.Windows.Forms.Button
    Friend WithEvents TlpAction As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpManage As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpApplication As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpApplication2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpEdit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpSettings As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpView As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CmbSetView As System.Windows.Forms.ComboBox
    Friend WithEvents tmrFamilyPic As System.Windows.Forms.Timer
    Friend WithEvents BtnEmailSettings As System.Windows.Forms.Button
    Friend WithEvents TlpPicLbl As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblPicFam As System.Windows.Forms.Label
    Friend WithEvents BtnPicClose As System.Windows.Forms.Button
    Friend WithEvents BtnPicStartFam As System.Windows.Forms.Button
    Friend WithEvents TlpTopShape As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblWelcome2 As System.Windows.Forms.Label
    Friend WithEvents BtnPassword As System.Windows.Forms.Button
    Friend WithEvents lblEnterPassword As System.Windows.Forms.Label
    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents PnlDown As System.Windows.Forms.Panel
    Friend WithEvents TlpDownShow As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpDownShowCredit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnLicense As System.Windows.Forms.Button
    Friend WithEvents BtnAbout As System.Windows.Forms.Button
    Friend WithEvents TlpDownShow3Credit As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblDeployUser As System.Windows.Forms.Label
    Friend WithEvents lblDeployCredit2 As System.Windows.Forms.Label
    Friend WithEvents lblDeployCredit As System.Windows.Forms.Label
    Friend WithEvents lblLicense As System.Windows.Forms.Label
    Friend WithEvents TlpHomePagePic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PicHomePage As System.Windows.Forms.PictureBox
    Friend WithEvents tmrShowEvents As System.Windows.Forms.Timer
    Friend WithEvents TmrFrmTopAction As System.Windows.Forms.Timer
    Friend WithEvents LstFamily As System.Windows.Forms.ListView
    Friend WithEvents LstUsers As System.Windows.Forms.ListView
    Friend WithEvents CmbDatesShow As System.Windows.Forms.ComboBox
    Friend WithEvents TlpFamMove As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnFamMoveMinus As System.Windows.Forms.Button
    Friend WithEvents CmbSetLang As System.Windows.Forms.ComboBox
    Friend WithEvents TlpFamilyList As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpUserList As System.Windows.Forms.TableLayoutPanel
End Class
