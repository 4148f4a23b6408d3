' Declares the window's controls as event-bound fields, plus private integer, boolean and string
' fields and fixed-size arrays that hold working state for the form's other partial code. The
' constructor builds the controls through InitializeComponent, and Dispose releases the components
' container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTree
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because each control field is WithEvents, handlers in the class can attach through Handles
    ''' clauses, and assigning a new control to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents BtnCreateTree As System.Windows.Forms.Button
    Friend WithEvents TlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnChooseStartupFam As System.Windows.Forms.Button
    Friend WithEvents OpnFiles As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSetPic As System.Windows.Forms.Label
    Friend WithEvents TlpCreateOrClose As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnHome As System.Windows.Forms.Button
    Friend WithEvents TlpTreePicExamole As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PicTree2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTree3 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTree4 As System.Windows.Forms.PictureBox
    Friend WithEvents PicTree1 As System.Windows.Forms.PictureBox
    Friend WithEvents TlpControl As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSetTree As System.Windows.Forms.Label
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents TlpTreeSize As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTreeSize As System.Windows.Forms.Label
    Friend WithEvents RbtDor1 As System.Windows.Forms.RadioButton
    Friend WithEvents TlpTreeSizeOpt As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RbtDor2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtDor3 As System.Windows.Forms.RadioButton
    Friend WithEvents TlpSettings As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ChkParentsL2R As System.Windows.Forms.CheckBox
    Friend WithEvents ChkChildL2R As System.Windows.Forms.CheckBox
    Friend WithEvents Tlp4PicExmp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpR2LSetMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TlpR2LSet As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblRtl As System.Windows.Forms.Label
    Friend WithEvents PnlWait As System.Windows.Forms.Panel
    Friend WithEvents tlpWait As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblWait As System.Windows.Forms.Label
    Friend WithEvents TlpR2LChk As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ChkRtL As System.Windows.Forms.CheckBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers can touch these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' These counters and flags start at 0 and False until the class sets them.
    ''' </summary>
    Private DoFamMinus As Integer
    Private DoUserMinus As Integer
    Private CheckForFam As Integer
    Private CheckForUser As Integer
    Private ParentNum As Integer
    Private Check4G As Boolean
    Private Can4G As Boolean
    ' the cached table values that pruvide the information to pick up the pic & build up the form 
    Private cahcePsMaxfam As Integer
    Private cahcePsMaxUser As Integer
    Private cachePsFamNum As Integer
    Private cahcePsMaxfamSys As Integer
    Private cahcePsMaxUserSys As Integer
    ''' <summary>
    ''' In VB the number in an array declaration is the inclusive upper index, so (1000) gives 1001
    ''' slots, 0 through 1000, and each string slot starts as Nothing.
    ''' </summary>
    Private cahcePsFamName(1000) As String
    ''' <summary>
    ''' This array has 2001 rows by 25 columns, 50,025 strings in all, allocated along with the
    ''' form.
    ''' </summary>
    Private cahcePsUserName(2000, 24) As String
    Private cahcePsFamid(1000) As Integer
    Private cahcePsUserid(2000, 24) As Integer

    Private cahcePsFamidAbaTemp As Integer
    Private cahcePsFamidImaTemp As Integer
    Private cahcePsFamidFatherTemp As Integer

    Private checkDevorseFam As Integer

    '+++++++ Next is for Treeship function ++++++++++++++++++++++++++++++++

    Private SearchUserId As Integer ' user id of the user that present what family will pick as first fam for the tree ship

    Private IsParent As Boolean
    Private HasParents As Boolean

    Private pp_StrUserIsParentIdFam As Integer
    Private pp_StrUserHasParentIdFam As Integer

    Private FormFocusTree As String

    ''' <summary>
    ''' This array and the next have different bounds, 21 and 23 slots, so any code that indexes
    ''' both with one index must stay within 0 to 20.
    ''' </summary>
    Private pp_StrFamIdUserNum(20) As Integer
    Private pp_StrFamIdUserLoadFamId(22) As Integer

    ''' <summary>
    ''' There are only four slots here, indices 0 through 3.
    ''' </summary>
    Private pp_FamMaxUsers(3) As Integer

    ''' <summary>
    ''' Each dimension runs from 0 to 22, giving 23 by 23 slots.
    ''' </summary>
    Private pp_StrFamIdUserId(22, 22) As String
    Private pp_StrFamIdUsersPic(22, 22) As String

    Private maxChild As Integer
    Private maxGrandChild(20) As Integer
    Private maxGChild As Integer

    Private tSnia As Integer ' temporary int for checks needs

    ''' <summary>
    ''' InitializeComponent has to run before anything else uses the control fields, because they
    ''' stay Nothing until it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components may be Nothing, so it is checked first. When disposing is False the call
            ' comes from finalization, and the managed container is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form release its own resources even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
