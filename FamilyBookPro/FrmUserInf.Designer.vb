<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUserInf
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents lblTop As System.Windows.Forms.Label
    Friend WithEvents TlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpUp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents BtnSaveOrEdit As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblOldFamilyNameT As System.Windows.Forms.Label
    Friend WithEvents lblFNameT As System.Windows.Forms.Label
    Friend WithEvents lblMNameT As System.Windows.Forms.Label
    Friend WithEvents LblONameT As System.Windows.Forms.Label
    Friend WithEvents LblFatherNameT As System.Windows.Forms.Label
    Friend WithEvents LblMotherNameT As System.Windows.Forms.Label
    Friend WithEvents LblFamilyNameT As System.Windows.Forms.Label
    Friend WithEvents lblFName As System.Windows.Forms.TextBox
    Friend WithEvents lblMName As System.Windows.Forms.TextBox
    Friend WithEvents LblOName As System.Windows.Forms.TextBox
    Friend WithEvents LblFatherName As System.Windows.Forms.TextBox
    Friend WithEvents LblMotherName As System.Windows.Forms.TextBox
    Friend WithEvents LblFamilyName As System.Windows.Forms.TextBox
    Friend WithEvents LblOldFamilyName As System.Windows.Forms.TextBox
    Friend WithEvents lblDateHeb As System.Windows.Forms.TextBox
    Friend WithEvents lblHebDateT As System.Windows.Forms.Label
    Friend WithEvents lblBarT As System.Windows.Forms.Label
    Friend WithEvents lblBritT As System.Windows.Forms.Label
    Friend WithEvents lblDateT As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RBtnBat As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnBen As System.Windows.Forms.RadioButton
    Friend WithEvents lblDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblBrit As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblBar As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblUserInf As System.Windows.Forms.Label
    Friend WithEvents TlpConnectInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblPhoneT As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddressT As System.Windows.Forms.Label
    Friend WithEvents lblEmailT As System.Windows.Forms.Label
    Friend WithEvents PnlEnd As System.Windows.Forms.Panel
    Friend WithEvents TPnlEnd As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnEndInfo As System.Windows.Forms.Button
    Friend WithEvents ChkDie As System.Windows.Forms.CheckBox
    Friend WithEvents lblEndDateHebT As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblEndDateHeb As System.Windows.Forms.TextBox
    Friend WithEvents lblEndDateT As System.Windows.Forms.Label
    Friend WithEvents PnlInfo As System.Windows.Forms.Panel
    Friend WithEvents tPnlInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BunInfo2 As System.Windows.Forms.Button
    Friend WithEvents LblInfo3 As System.Windows.Forms.TextBox
    Friend WithEvents lblInfo2 As System.Windows.Forms.TextBox
    Friend WithEvents lblInfo1 As System.Windows.Forms.TextBox
    Friend WithEvents BunInfo1 As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.TextBox
    Friend WithEvents BunInfo3 As System.Windows.Forms.Button
    Friend WithEvents BtnConvertGtoH As System.Windows.Forms.Button
    Friend WithEvents BtnConvertHtoG As System.Windows.Forms.Button
    Friend WithEvents BtnConvertEndGtoH As System.Windows.Forms.Button
    Friend WithEvents BtnConvertEndHtoG As System.Windows.Forms.Button
    Friend WithEvents PnlError As System.Windows.Forms.Panel
    Friend WithEvents TmrHebDateMessage As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents TmrMessage As System.Windows.Forms.Timer
    Friend WithEvents LblDiedAt As System.Windows.Forms.Label
    Friend WithEvents lblAge As System.Windows.Forms.Label
    Friend WithEvents PnlErrorEng As System.Windows.Forms.Panel
    Friend WithEvents lblEngDateExample1 As System.Windows.Forms.Label
    Friend WithEvents lblEngDateExample2 As System.Windows.Forms.Label
    Friend WithEvents lblEngDateExample3 As System.Windows.Forms.Label
    Friend WithEvents PnlErrorHeb As System.Windows.Forms.Panel
    Friend WithEvents lblDateExample As System.Windows.Forms.Label
    Friend WithEvents lblDateError1 As System.Windows.Forms.Label
    Friend WithEvents lblDateError2 As System.Windows.Forms.Label

    Private InfoHasEdit As Boolean
    Private snia As Integer
    Private checkIfChange As Boolean
    Private lblBurnDateSyntaxOk As Boolean
    Private lblEndDateSyntaxOk As Boolean
    Private lblBritDateSyntaxOk As Boolean
    Private lblBarDateSyntaxOk As Boolean
    Private FamilyWedDate As String
    Private FamilyWedYears As Integer
    Private u_StrFamId As Integer
    Private msgStrUserInf As String
    Private checkDieExit As Boolean
    Private strDateInf As String
    Private u_StrDSizeT As String
End Class
