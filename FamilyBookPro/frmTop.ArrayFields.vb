' Keeps the form's state in fixed-size arrays: coordinates, sizes, colors and flags addressed by
' two indexes, picture names and sizes for each slot, caches and arrays of controls. It also holds
' a print document and its preview dialog. Every array is allocated when a frmTop is built. The
' Dispose override releases the designer's components and then always calls the base form.
Imports System.Drawing.Imaging


Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB bounds are inclusive, so each of these is 1001 by 1001, which is 1,002,001 Integers or
    ''' about 4 MB each, allocated up front. Any index above 1000 throws IndexOutOfRangeException.
    ''' </summary>
    Private tlpFamRemLocationL(1000, 1000) As Integer
    Private tlpFamRemLocationT(1000, 1000) As Integer
    Private tlpFamRemLocationH(1000, 1000) As Integer
    Private tlpFamRemLocationW(1000, 1000) As Integer
    ''' <summary>
    ''' Every cell in these String grids starts as Nothing, so readers must handle unset cells.
    ''' </summary>
    Private tlpFamColor(1000, 1000) As String
    Private tlpFamFront(1000, 1000) As String
    Private tlpFamHide(1000, 1000) As String
    Private tlpFamReserv1(1000, 1000) As String
    Private tlpFamReserv2(1000, 1000) As String
    Private tlpFamReserv3(1000, 1000) As String
    Private tlpFamReserv4(1000, 1000) As String
    Private tlpFamReserv5(1000, 1000) As String
    Private tlpDorSet(1000) As Integer
    Private tlpFamInDor(100) As Integer
    Private tlpFamSelect(100) As Boolean
    Private MapSplictStr(100) As String
    Private tlpFamSet(1000) As Integer
    Private tlpFamId(1000) As Integer

    Private m_StrChildNumX(1000) As Integer

    ''' <summary>
    ''' WithEvents lets handlers for this document's events be bound with Handles clauses.
    ''' </summary>
    Private WithEvents pd As New Printing.PrintDocument
    Private ppd As New PrintPreviewDialog

    Private row() As String = {"1", "UserID", "EventType", "UserName", "UserFam", "UserMin", "UserParents", "UserDate"}

    Private TT As New ToolTip

    Private CachedFamsCache0(10000) As String
    Private CachedFamsCache1(10000) As String
    Private CachedFamsCache2(10000) As String
    Private CachedFamsCache3(10000) As String

    Dim newPictureBox As PictureBox = New PictureBox

    ''' <summary>
    ''' The first index runs 0 to 22, matching the 23-element picture and label arrays below.
    ''' </summary>
    Private m_StrUsersPicName(22, 1000) As String
    Private m_StrUsersPicSize(22, 1000) As String
    Private m_StrUsersPicMax(22) As Integer

    Private arrPicSize(22) As String
    Private arrPicName(22) As String

    ' PictureBox تعريف مصفوفات
    Private arrPic(22) As PictureBox

    ' Button تعريف مصفوفات
    Private arrBtn(24) As Button

    ' Label تعريف مصفوفات
    Private arrLbl(22) As Label

    ' Panel تعريف مصفوفات
    Private arrPnlNext(24) As Panel
    Private arrBtnNext(24) As Button
    Private arrBtnInf(22) As Button
    Private arrPnlPic(22) As Panel

    Private arrBtnAddFam(24) As Button
    Private arrBtnAddPic(22) As Button
    Private arrBtnAddInf(22) As Button

    ''' <summary>
    ''' These grouped arrays are 3 by 21, indexed by group 0 to 2 and position 0 to 20.
    ''' </summary>
    Private arrPicG(2, 20) As PictureBox
    Private arrBtnG(2, 20) As Button
    Private arrLblG(2, 20) As Label
    Private arrPnlNextG(2, 20) As Panel
    Private arrPnlPicG(2, 20) As Panel

    Private lblParentNameX(1000) As Label
    Private lblParentDateX(1000) As Label

    Private arrBtnX(24, 1000) As Button
    Private arrPnlNextX(24, 1000) As Panel
    Private arrBtnNextX(24, 1000) As Button
    Private arrLblX(24, 1000) As Label

    Private TlpC(1000) As TableLayoutPanel
    Private TlpP(1000) As TableLayoutPanel '  parents
    Private TlpT(1000) As TableLayoutPanel '  text

    Private loadedFamIdCache(1000) As Integer
    Private loadedfamNameCache(1000) As String

    Private UsersPicIds(10000) As Integer

    Private m_StrUsersNameMap(24, 1000) As String
    Private m_StrUsersLoadFamIdMap(24, 1000) As Integer
    Private m_StrUsersPicDefsizeMap(24, 1000) As String
    Private m_StrUsersPicDefNameMap(24, 1000) As String
    Private m_StrUsersIdMap(24, 1000) As Integer
    Private m_StrAbaGarosMap(1000) As Integer
    Private m_StrImaGrosaMap(1000) As Integer

    Private tlpFamP(1000) As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
