<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEditPic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run first, because it creates every control held in the
    ''' WithEvents fields below.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if disposing the components throws,
        ' so the window handle is always released.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then. Components stays Nothing if the designer never created a
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must run last and on every path, after this form's own resources are gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dtg As System.Windows.Forms.DataGridView
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers may touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents TmrMessage As System.Windows.Forms.Timer
    Friend WithEvents TlpSearch As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ChkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents TlpFind As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents BtnDelSure As System.Windows.Forms.Button
    Friend WithEvents BtnSubbjects As System.Windows.Forms.Button
    Friend WithEvents tmrCmbChange As System.Windows.Forms.Timer

    ' Declare module-level variables.
    Dim EditPicMax As Integer 'Max pic number for start up - when change page
    Dim EditPicDefName As String 'default image name, when cleared datagrid
    Dim EditPicDefsize As String
    ''' <summary>
    ''' Every lock flag starts False, so all details open unlocked until a lock button changes them.
    ''' </summary>
    Dim LockSubject1 As Boolean
    Dim LockSubject2 As Boolean
    Dim LockSubject3 As Boolean
    Dim LockPeriod As Boolean
    Dim LockDescribe As Boolean
    Dim LockTitle As Boolean
    Dim LockAge As Boolean
    Dim LockDate As Boolean
    ''' <summary>
    ''' This defaults to 0 until a record is chosen.
    ''' </summary>
    Dim PicEditId As Integer       'the stored current picture record
    Dim iPic As Integer 'the current record in use in the picture record
    Dim snia As Integer 'stores the sub no in array during add pic name
    ''' <summary>
    ''' String fields start as Nothing, not an empty string, until they are assigned.
    ''' </summary>
    Dim userString As String
    Dim TxtFindSetDef As Boolean 'to shar the setdefault but between address handler and cmbfindadder to avoid a loop in case of error on input
    Dim AddPicStatus As String
    Dim PicEdited As Boolean
    Dim SubNumCheck As Integer
    Dim SubTextCheck As String
    ''' <summary>
    ''' One column object is created with the form and kept for its whole life.
    ''' </summary>
    Dim chk As New DataGridViewCheckBoxColumn
    Dim userSubject1 As String 'to get the user changes when event trpigered from code update of combo. 
    Dim userSubject2 As String
    Dim userSubject3 As String
    Dim MultiSelect As Integer 'check if we are doing a mutiple select operation
    Dim Chksum As Integer
    Dim lblPicDateSyntaxOk As Boolean
    Dim HpicCount As Integer

End Class
