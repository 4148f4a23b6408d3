Partial Class frmTop
    Inherits System.Windows.Forms.Form

    Friend WithEvents opnfiles As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tmrMessage As System.Windows.Forms.Timer
    Friend WithEvents tlpTopTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TplTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnShowFamilyList As System.Windows.Forms.Button
    Friend WithEvents BtnEnd As System.Windows.Forms.Button
    Friend WithEvents BtnShowUsersList As System.Windows.Forms.Button
    Friend WithEvents BtnSaveDragPicCancel As System.Windows.Forms.Button
    Friend WithEvents BtnSaveDragPic As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabAction As System.Windows.Forms.TabPage
    Friend WithEvents GetPicturesExport As System.Windows.Forms.Button
    Friend WithEvents GetPictureCopy As System.Windows.Forms.Button
    Friend WithEvents GetPicturesChange As System.Windows.Forms.Button
    Friend WithEvents GetScreenshot As System.Windows.Forms.Button
    Friend WithEvents TabEdit As System.Windows.Forms.TabPage
    Friend WithEvents PnlEdit As System.Windows.Forms.Panel
    Friend WithEvents BtnDeleteFamily As System.Windows.Forms.Button
    Friend WithEvents BtnAddFamily As System.Windows.Forms.Button
    Friend WithEvents TabManage As System.Windows.Forms.TabPage
    Friend WithEvents PnlManage As System.Windows.Forms.Panel
    Friend WithEvents BtnManageFiles As System.Windows.Forms.Button
    Friend WithEvents BtnManageData As System.Windows.Forms.Button
    Friend WithEvents BtnDeployFamily As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents BtnAddPic As System.Windows.Forms.Button
    Friend WithEvents PnlUnder As System.Windows.Forms.Panel
    Friend WithEvents TlpStart As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PnlSet As System.Windows.Forms.Panel
    Friend WithEvents TlpAbout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PicAbout As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblAbout3 As System.Windows.Forms.Label
    Friend WithEvents lblAbout2 As System.Windows.Forms.Label
    Friend WithEvents lblAbout1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDeployDateShow As System.Windows.Forms.Label
End Class
