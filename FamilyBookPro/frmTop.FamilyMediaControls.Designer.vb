Partial Class frmTop
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblVerNumberShow As System.Windows.Forms.Label
    Friend WithEvents lblDeployDate As System.Windows.Forms.Label
    Friend WithEvents lLblWedSite As System.Windows.Forms.LinkLabel
    Friend WithEvents lLblEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents lblVerNumber As System.Windows.Forms.Label
    Friend WithEvents cmbView As System.Windows.Forms.ComboBox
    Friend WithEvents PnlCache As System.Windows.Forms.Panel
    Friend WithEvents PnlPicFam As System.Windows.Forms.Panel
    Friend WithEvents TlpPicFam As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LstPicFam As System.Windows.Forms.ListBox
    Friend WithEvents BtnPicFam As System.Windows.Forms.Button
    Friend WithEvents BtnEditFamInfo As System.Windows.Forms.Button
    Friend WithEvents PnlHisAndVid As System.Windows.Forms.Panel
    Friend WithEvents TlpPicPic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PicPicFam As System.Windows.Forms.PictureBox
    Friend WithEvents PnlHis As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TxtHis As System.Windows.Forms.TextBox
    Friend WithEvents TlpHisAndVidCmd As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHistory As System.Windows.Forms.Button
    Friend WithEvents BtnVideo As System.Windows.Forms.Button
    Friend WithEvents PnlVid As System.Windows.Forms.Panel
    Friend WithEvents TabView As System.Windows.Forms.TabPage
    Friend WithEvents PnlView As System.Windows.Forms.Panel
    Friend WithEvents TabApps As System.Windows.Forms.TabPage
    Friend WithEvents PnlApps As System.Windows.Forms.Panel
    Friend WithEvents btnShowHistory As System.Windows.Forms.Button
    Friend WithEvents BtnShowPic As System.Windows.Forms.Button
    Friend WithEvents BtnShowVid As System.Windows.Forms.Button
    Friend WithEvents BtnBackup As System.Windows.Forms.Button
    Friend WithEvents TabApps2 As System.Windows.Forms.TabPage
    Friend WithEvents PnlApps2 As System.Windows.Forms.Panel
    Friend WithEvents btnShowReports As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tmrBigPic As System.Windows.Forms.Timer
    Friend WithEvents BtnLicense2 As System.Windows.Forms.Button
    Friend WithEvents TabSettings As System.Windows.Forms.TabPage
    Friend WithEvents PnlAction As System.Windows.Forms.Panel

End Class
