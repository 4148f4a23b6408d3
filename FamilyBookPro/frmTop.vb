' Holds the controls and form-wide state of a Windows Forms window that works with maps, family
' table layouts, pictures, calendars and events. It contains only declarations and no logic. Every
' field therefore starts at its type default (False, 0 or Nothing) until code elsewhere in the
' class assigns it. The Imports of Process and Console bring those classes' shared members into
' scope unqualified.
Imports System.Diagnostics.Process
Imports System.Drawing.Text
Imports System.ComponentModel
Imports System.Console
Imports System.Threading
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods of this class subscribe to this control's events through Handles
    ''' clauses. Assigning a new control to the field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents BtnOpenMap As System.Windows.Forms.Button
    Friend WithEvents txtMapName As System.Windows.Forms.TextBox
    Friend WithEvents BtnSaveAsMap As System.Windows.Forms.Button
    Friend WithEvents BtnSaveMap As System.Windows.Forms.Button
    Friend WithEvents lblMapName As System.Windows.Forms.Label
    Friend WithEvents BtnNewMap As System.Windows.Forms.Button
    Friend WithEvents BtnRedoMap As System.Windows.Forms.Button
    Friend WithEvents BtnUndoMap As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents TlpGarosFam As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnCloseOnlGaros As System.Windows.Forms.Button
    ''' <summary>
    ''' This dialog is declared here but not configured here, so it keeps its default settings until
    ''' code sets its properties.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TlpGrosaFam As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnGrosaFamClose As System.Windows.Forms.Button
    ''' <summary>
    ''' The combo box starts with no items and no selection, so reading its selected item gives
    ''' Nothing until it is filled.
    ''' </summary>
    Friend WithEvents cmbPicReplaceTime As System.Windows.Forms.ComboBox
    Friend WithEvents btnCreateTree As System.Windows.Forms.Button
    Friend WithEvents BtnCalendar As System.Windows.Forms.Button
    Friend WithEvents BtnYearCalendar As System.Windows.Forms.Button
    Friend WithEvents BtnMyFamilyApps As System.Windows.Forms.Button
    Friend WithEvents btnCreateFamilyTree As System.Windows.Forms.Button

    ''' <summary>
    ''' A Dim at class level declares a Private instance field, so each open form has its own copy.
    ''' </summary>
    Dim m_StrAbaOrImaGarosAlreadySet As Boolean
    ''' <summary>
    ''' In VB.NET, a single As clause gives its type to every name in the list, so both parent IDs
    ''' are Integer and start at 0.
    ''' </summary>
    Dim t_AbaParentID, t_ImaParentID As Integer
    Dim itUser, itUserNum, Ug As Integer
    Dim noPicDrag As Boolean
    Dim endApprove As Boolean
    Dim FBPrintScreenFileName As String
    Dim iFile As Integer
    Dim abort As Boolean
    Dim PWw, PHh As Integer
    Dim MapChangeNum, MapChangeNumMax As Integer
    Dim BringToFrontNum, iCntlRC As Integer
    Dim ManualDrag As Boolean
    Dim FBDataMapNameStr As String 'מאגר מיקום המפה הגלול
    Dim PnlSetHMinSize, PnlSetWMinSize As Integer 'דרוש כדי להגביל את מרחב הגלילה
    Dim FamSetNumUp, FamSetNumDown As Integer 'משתנים המגדירים את המשפחות המופיעות למעלה ולמטה לפי גלילה
    Dim tlpDorSetNum, DorSetNumUp, DorSetNumDown As Integer
    Dim DorNum As Integer
    Dim maxFamInDor As Integer
    Dim SizeMove As String
    Dim MapSplitMax As Integer
    Dim loadMap, loadSeq As Boolean
    Dim MapStatus, SeqStatus As String
    Dim MapExist, SeqExist As Boolean
    Dim multiSelect As Boolean
    Dim Ex, Ey As Integer

    Dim tlpFamNum, tlpFamUp, tlpFamDown As Integer


    Dim tlpFamSetNum As Integer

    Dim MapIUser As Integer


#Region "Code for Printing"
    ''' <summary>
    ''' The #Region only folds code in the editor. These fields have the same scope and lifetime as
    ''' all the others.
    ''' </summary>
    Dim lblParentNameXFontSize, lblParentDateXFontSize, arrBtnXFontSize As Integer
    Dim PnlSetWL, PnlSetHT As Integer

    Dim TmrCheckWorkS As Integer
    Dim beginX, beginY, Percenter As Integer

    Dim trckbarValue As Single

#End Region
    Dim UserName, UserFam, UserMin, UserParents, UserDate, UserDateNum As String
    Dim UserId As Integer
    Dim UserDateDaysIn As Integer
    Dim UserDateYearsNum As Integer
    Dim EventType As String
    Dim iEvent As Integer
    Dim SortDirect As String
    ''' <summary>
    ''' ListSortDirection has only Ascending and Descending. As an Integer-backed enum, this field
    ''' starts as Ascending (value 0).
    ''' </summary>
    Dim SortDirection As System.ComponentModel.ListSortDirection
    Dim checkIndexDateEng, checkIndexDateHeb As String
    Dim CpH, CpW, PpH, PpW As Integer
    Dim BtnSaveDragPicVis As Boolean
    ''' <summary>
    ''' The field is Nothing until a column is assigned, so code must check it before reading its
    ''' properties.
    ''' </summary>
    Private m_SortingColumn As ColumnHeader

    Dim CachedFamsCacheNum As Integer

    ''' <summary>
    ''' Declaring a PictureBox field creates no control. It only holds a reference, which stays
    ''' Nothing until one is created or assigned.
    ''' </summary>
    Dim pic As PictureBox
    Dim iPic As Integer
    Dim InPic As Boolean

    Private ChangePicNum As Integer
    Private ChangePicLoaded As Boolean
    Private ChangePicNumRefresh As Boolean

    Dim m_StrUsersPicMaximum As Integer


    Private lwSideer, lwExtraer As Integer


    Dim TopFatherName, TopMotherName, TopFamilyName, TopOldFamilyName As String

    Dim cFamNum As Integer

    Private var1Lang As String

    ''' <summary>
    ''' These controls are plain fields without WithEvents, so Handles clauses cannot use them.
    ''' Their events must be wired with AddHandler and released with RemoveHandler.
    ''' </summary>
    Dim PnlParent As Panel
    Dim lblParentName As Label
    Dim lblParentDate As Label
    Dim LblDateHeb As Label
    Dim BtnZogAddPic As Button
    Dim TlpParentMid As TableLayoutPanel
    Dim EventMonthPlus As Integer
    Dim BtnMemory As Button
    Dim HandlerUse As Boolean
    Dim loadedFamIdCacheNum As Integer
    Dim loadLoaded As String
    Dim loadLoadedKeep As Boolean
    Dim Status As String
    Dim HTop, HParent, HChild As Integer
    Dim EventChange As Boolean
    Dim BtnInfLxC, BtnInfLyC, BtnInfLsC As Integer
    Dim BtnsLwC, BtnsLhC, BtnsLlC, BtnsLtC As Integer
    Dim PicSizeStr As String
    Dim iCntl As Integer
    Dim iCntlG As Integer
    Dim lwChild2 As Integer
    Dim lwCache, lhCache, lhParent, lhChild1, lhTop As Integer
    Dim CountShowFam As Integer
    Dim ttt, cFamNumSetStart, cFamNumSetEnd, cFamNumSetStartC, cFamNumSetEndC As Integer
    Dim cFamNumSet As String
    Dim snia As Integer
    Dim TopActionSnia As Integer
    Dim sni As Integer
    Dim EventCount As Integer
    Dim moveFromTxtHis As Boolean

    Dim ChangeUserPicStop As Boolean

    Dim LoadFamilyFullNameStrWrite As String
    Dim famCacheExist, userCacheExist As Integer
    Dim famCacheFileChanged, userCacheFileChanged As Boolean

    Dim DateFormatIndex, iUser As Integer
    Dim m_StrUsersDateFormat As String

    Dim ListClick As Boolean
    Dim intX, intY As Integer
    ''' <summary>
    ''' Single keeps fractional ratios. Multiplying an Integer by one of them gives a Single, which
    ''' then needs rounding or conversion to store back into an Integer.
    ''' </summary>
    Dim Xratio, Yratio As Single
    Dim ScrollChoose As Boolean
    Dim tlpTopY, tlpTopYScroll, ScrollChooseH As Integer

    Dim SetSizeLimit As String
    ''' <summary>
    ''' Arrays declared without bounds are Nothing, so indexing them before ReDim or assignment
    ''' throws NullReferenceException. ReDim without Preserve discards any panels already stored.
    ''' </summary>
    Dim tlpSet(), tlpFam(), tlp() As TableLayoutPanel
    Dim PnlSetH, PnlSetW As Integer
    Dim Dnum As Integer
    Dim FamilyAlreayLoaded As Boolean ' מונע סגירת משפחה

    Dim SetDorDownOrUp As String
    Dim mainTTTT As Integer
    ''' <summary>
    ''' The String fields, including this key, start as Nothing rather than an empty string, which
    ''' matters for calls such as Length or Equals.
    ''' </summary>
    Dim DateFormatIndexKey As String
End Class
