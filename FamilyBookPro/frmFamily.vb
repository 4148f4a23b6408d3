' Windows Forms designer half of a form class. It declares the form's event-wired controls, and a
' set of private fields that hold control arrays, comparison values and date-check flags. Dispose
' releases the designer's component container and then hands off to the base form. The constructor
' runs InitializeComponent first, so the controls exist before any other code touches them.
Imports OleDb
Imports WMPLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFamily
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if releasing the components throws.
        Try
            ' When disposing is False, the call comes from finalization, and the component
            ' container is left alone. The Nothing test covers forms that never added anything to
            ' it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a different control to one
    ''' of these fields moves its handlers to the new instance.
    ''' </summary>
    Friend WithEvents lblRemoveLinkedFam As System.Windows.Forms.Label
    Friend WithEvents lbl1famUp As System.Windows.Forms.Label
    Friend WithEvents lbl2famUp As System.Windows.Forms.Label
    Friend WithEvents lbl2Fam As System.Windows.Forms.Label
    Friend WithEvents tlpAddOrRemoveLinkCmd As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnRemoveLinkedFamNO As System.Windows.Forms.Button
    Friend WithEvents BtnRemoveLinkedFamYes As System.Windows.Forms.Button
    Friend WithEvents lbl1userUp As System.Windows.Forms.Label
    Friend WithEvents lbl2userUp As System.Windows.Forms.Label
    Friend WithEvents LblParentNameIs As System.Windows.Forms.Label
    Friend WithEvents LblParentNameIsChange As System.Windows.Forms.Label
    Friend WithEvents TlpChildNum As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Despite its name, this field holds a ComboBox, not a ListBox.
    ''' </summary>
    Friend WithEvents ListBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblChildNum As System.Windows.Forms.Label
    Friend WithEvents ChkSecoundMerried As System.Windows.Forms.CheckBox
    Friend WithEvents lblOneParent As System.Windows.Forms.Label
    Friend WithEvents PnlMin As System.Windows.Forms.Panel
    Friend WithEvents TlpMin As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSetMIn As System.Windows.Forms.Label
    Friend WithEvents BtnContinu As System.Windows.Forms.Button
    Friend WithEvents TlpMinSet As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RBtnFeMale As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnMale As System.Windows.Forms.RadioButton
    Friend WithEvents TlpGarosShow As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ChkShowGrosaChilds As System.Windows.Forms.CheckBox
    Friend WithEvents CmbGarosFamilyShowOrder As System.Windows.Forms.ComboBox
    Friend WithEvents CmbGrosaFamilyShowOrder As System.Windows.Forms.ComboBox
    Friend WithEvents ChkShowGarosChilds As System.Windows.Forms.CheckBox

    Private DoStatus As String
    Private ChildSetUpDone As Boolean
    Private noFamilyClose As Boolean
    Private snia As Integer
    Private stat As String
    Private localStat As String

    ''' <summary>
    ''' In VB the declared number is the upper bound, so this array has five slots, indexes 0 to 4.
    ''' </summary>
    Private FamilyFormFocus(4) As String
    Private FormFocusNum As Integer

    Private ShowChildLoad As Boolean

    'labels
    Private arrlblSubject(7) As Label
    'combobox
    Private SetPnl As String, arrLst1(20) As ComboBox, arrLst1Addi As Boolean
    'option
    Private arrChk1(20) As CheckBox, Chk As CheckBox, iCheck As Integer
    ''' <summary>
    ''' Each control array with bound 20 holds 21 entries, indexes 0 through 20. Every element
    ''' starts as Nothing until a control is assigned to it.
    ''' </summary>
    Private arrPic(20) As PictureBox
    Private arrLbl(20) As Label
    Private arrTxtName(20) As TextBox
    Private arrOptPnl(20) As Panel
    Private arrOptBen(20) As RadioButton
    Private arrOptBat(20) As RadioButton
    ''' <summary>
    ''' Declared separately from arrTxtDate, so it refers to one masked box rather than an indexed
    ''' set.
    ''' </summary>
    Private TxtDate As MaskedTextBox
    Private arrTxtDate(20) As MaskedTextBox

    ''' <summary>
    ''' 23 flags, indexes 0 through 22, which is two more slots than the 21-entry control arrays.
    ''' All start False.
    ''' </summary>
    Private lblChildDateSyntaxOk(22) As Boolean

    Private FormFocusFrmFamily As String

    Private newUser As Integer, oldUser As Integer
    Private Unext As Integer
    Private UnextSolved As Integer
    ''' <summary>
    ''' 22 strings, indexes 0 through 21, each starting as Nothing.
    ''' </summary>
    Private USolvedStr(21) As String
    Private UnextCheck As Boolean
    ''' <summary>
    ''' Every field declared with bound 2 in this block is a three-entry string array, indexes 0 to
    ''' 2.
    ''' </summary>
    Private UserBNameComp(2) As String
    Private userONameComp(2) As String
    Private userMNameComp(2) As String
    Private userBFamComp(2) As String
    Private userOFamComp(2) As String
    Private userimaComp(2) As String
    Private userabaComp(2) As String
    Private userDateComp(2) As String
    Private userBritDComp(2) As String
    Private userbarDComp(2) As String
    Private userEdateComp(2) As String
    Private userEdateHebComp(2) As String
    Private benbatComp(2) As String
    Private userBurndateHebComp(2) As String
    Private userInfo1Comp(2) As String
    Private str1Comp(2) As String
    Private str2Comp(2) As String
    Private str3Comp(2) As String
    Private var4Comp(2) As String
    Private userInfo2Comp(2) As String
    Private userInfo3Comp(2) As String
    Private NeedRefresh As Boolean
    Private FamUserMinEditTmp As Integer 'FamUserMin

    ''' <summary>
    ''' These Booleans default to False until code sets them.
    ''' </summary>
    Private lblWedDateSyntaxOk As Boolean
    Private lblMotherDateSyntaxOk As Boolean
    Private lblFatherDateSyntaxOk As Boolean
    Private GarosLinkedUserId As Integer

    ''' <summary>
    ''' InitializeComponent must run before any use of the WithEvents fields, since they stay
    ''' Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
