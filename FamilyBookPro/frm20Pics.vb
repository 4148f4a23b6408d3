' Declares one part of a Windows Forms form: the designer-wired control fields, the disposal
' override, the constructor, and the private state for picture records, navigation and change
' tracking. Picture details are kept in fixed-size parallel arrays that share one index per
' picture. A matching set of single values holds the same details for the default photo. The
' constructor must run InitializeComponent before any control field is touched. Dispose releases
' the component container before handing off to the base form.
Imports OleDb
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm20Pics
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is disposed even when releasing the components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. A form with no designer components leaves components as Nothing, which
            ' is why it is checked first.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses. Each field stays
    ''' Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents lblSubject2 As System.Windows.Forms.Label
    Friend WithEvents lblSubject3 As System.Windows.Forms.Label
    Friend WithEvents TlpCommands As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnCopyPic As System.Windows.Forms.Button
    Friend WithEvents BtnExportPP As System.Windows.Forms.Button
    Friend WithEvents TxtPicDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TlpSkeep20 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmb20 As System.Windows.Forms.ComboBox
    Friend WithEvents LblSkeep20 As System.Windows.Forms.Label
    Friend WithEvents TlpSetTime As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CmbTime As System.Windows.Forms.ComboBox
    Friend WithEvents lblTimeSet As System.Windows.Forms.Label
    ''' <summary>
    ''' There are four Windows Forms timers in this list. Their Tick events are raised on the UI
    ''' thread, so handlers can update controls directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblPicId As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents tmrMessage As System.Windows.Forms.Timer
    Friend WithEvents tmrCmbChange As System.Windows.Forms.Timer
    Friend WithEvents TlpPp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnExportAllPP20 As System.Windows.Forms.Button
    Friend WithEvents BtnExportAllPP As System.Windows.Forms.Button
    Friend WithEvents BtnExport1PP As System.Windows.Forms.Button
    Friend WithEvents lblChoosePpOption As System.Windows.Forms.Label
    Friend WithEvents lblPPsAllPics As System.Windows.Forms.Label
    Friend WithEvents TlpCopyPic As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnCopy1PicsShrink As System.Windows.Forms.Button
    Friend WithEvents lblChooseCopyPicOption As System.Windows.Forms.Label
    Friend WithEvents BtnCopy1PicOriginal As System.Windows.Forms.Button
    Friend WithEvents lblCopyPicShrink As System.Windows.Forms.Label
    Friend WithEvents lblCopyPicOriginal As System.Windows.Forms.Label
    Friend WithEvents BtnCopyAllPicsShrink As System.Windows.Forms.Button
    Friend WithEvents BtnCopyAllPicsOriginal As System.Windows.Forms.Button
    Friend WithEvents LblWait As System.Windows.Forms.Label
    Friend WithEvents tmrAfter20 As System.Windows.Forms.Timer
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TlpWait As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GetScreenshot As System.Windows.Forms.Button

    '''<summary>
    '''家庭数据库最大图片数：可通过数据库更改最大值
    '''</summary>
    '''<remarks>
    '''在启动程序时从TBLSQL获得;代码为Fam20MaxPicTemp
    '''</remarks>
    Private Fam20MaxPicTemp As Integer

    '''<summary>
    '''图片容器：可显示的缩略图组件
    '''</summary>
    '''<remarks></remarks>
    Private arr20Pic(20) As PictureBox

    '''<summary>
    '''家庭共享图片数最大值：相当于可显示缩略图的最大值
    '''</summary>
    '''<remarks>当Fam20Pic大于Fam20MaxPic时，无条件减至20</remarks>
    Private Fam20MaxPic As Integer

    '''<summary>
    '''各数组下标：图片Id（唯一标本）,图片名及大小，图片标题，描述，日期，照片所代表期间，反映的年龄，是否默认照片
    '''</summary>
    '''<remarks></remarks>
    Private User20PicId(10000) As Integer
    ''' <summary>
    ''' These arrays are declared with an upper bound of 10000, so each has 10001 slots, indices 0
    ''' to 10000. Entries at the same index describe the same picture, so any insert or removal has
    ''' to move every array in step.
    ''' </summary>
    Private User20PicName(10000) As String
    Private picsize(10000) As String
    Private pictitle(10000) As String
    Private picdescribe(10000) As String
    Private picdate(10000) As String
    Private picdateSize(10000) As String
    Private picperiod(10000) As String
    Private userage(10000) As String
    ''' <summary>
    ''' Unlike the text arrays beside it, the default-photo flag is stored as an Integer.
    ''' </summary>
    Private defpic(10000) As Integer
    '''<summary>
    '''用户图片类别数组
    '''</summary>
    '''<remarks></remarks>
    Private userSubject1(10000) As String
    Private userSubject2(10000) As String
    Private userSubject3(10000) As String
    '''<summary>
    '''用户图片类别数字代码（ID）
    '''</summary>
    '''<remarks></remarks>
    Private userSubject1Num(10000) As Integer
    ''' <summary>
    ''' These numeric codes run alongside the three text category arrays, so the code and the name
    ''' for a picture's category level share that picture's index.
    ''' </summary>
    Private userSubject2Num(10000) As Integer
    Private userSubject3Num(10000) As Integer

    '''<summary>
    '''当默认照片更改时，自动更改
    '''</summary>
    '''<remarks></remarks>
    Private defPicChanged As Boolean
    '''<summary>
    '''如果信息有变，提示保存
    '''</summary>
    '''<remarks></remarks>
    Private PicInfoChanged As Boolean
    '''<summary>
    '''当前已加载的缩略图（仅20张,0~19）编号
    '''</summary>
    '''<remarks></remarks>
    Private pic20SetCount As Integer
    Private pic20SetMaxCount As Integer

    '''<summary>
    '''焦点缩略图的编号,从0~19
    '''</summary>
    '''<remarks></remarks>
    Private bigX As Single

    '''<summary>
    '''用于接收窗体20张图片鼠标经过的临时对象
    '''</summary>
    '''<remarks></remarks>
    Private pic As PictureBox

    '''<summary>
    '''当前正在显示的20张图片（PNum（1~20），或实际图片号记录iPnum
    '''</summary>
    '''<remarks></remarks>
    Private PicNum, iPicNum As Integer

    Private picsizeSet As String
    Private afterLoad As Boolean
    '''<summary>
    '''窗体导航用-存储对象（缩略图）的Tag
    '''</summary>
    '''<remarks>应当是iPicNum的字符状态，为保存所需，不应改动</remarks>
    Private iPicTag As Integer

    '''<summary>
    '''更换图片：是否限制鼠标运行的锁定标记
    '''</summary>
    '''<remarks></remarks>
    Private picLock As Boolean

    Private snia As Integer

    '''<summary>
    '''程序是否已开始运行的标志
    '''</summary>
    '''<remarks></remarks>
    Private runStatus As Boolean

    '''<summary>
    '''默认照片基本信息，从数据库获取
    '''</summary>
    '''<remarks></remarks>
    Private PicIdDef As Integer
    ''' <summary>
    ''' These single values mirror the per-picture arrays but hold only the default photo's details,
    ''' separately from the indexed records.
    ''' </summary>
    Private PicNameDef, picsizeDef, pictitleDef As String
    Private picdescribeDef, picdateDef, picperiodDef, userageDef As String
    Private userSubjectDef1, userSubjectDef2, userSubjectDef3 As String

    '''<summary>
    '''图片类别检查数字代码及名称代码
    '''</summary>
    '''<remarks></remarks>
    Private SubNumCheck As Integer

    Private SubTextCheck As String
    '接收图片名及片大小用 1:File;2;Jpg;3:Pic
    Private currentPicName, currentPicSize As String
    '用50+50分成两步按钮;检验按钮状态用
    Private BtnBackStatus, BtnForwardStatus As Boolean
    Private MouseX, MouseY As Integer
    '用于检查：是否使用鼠标点中
    Private clickToMove As Boolean

    ''' <summary>
    ''' InitializeComponent has to be the first call here. Until it runs, every control field is
    ''' Nothing, so any setup added to the constructor belongs after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
