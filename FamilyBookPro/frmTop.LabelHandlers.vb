Imports OleDb
Imports System.Data.SqlClient
Imports WMPLib
Imports Microsoft.Win32
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Net.Mail
Imports System.Management
Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    'This enables hovering the mouse on the name button
    Private Sub lblParentName_MouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        LblParentNameEnter()
    End Sub

    ' This prevents dims when leaving the lblParentName label mouse over
    Private Sub lblParentName_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        LblParentNameLeave()
    End Sub

    '#####################################
    'lblPID_DOB_DOD parent section
    '######################################
    '' This handles clicking on lblPID_DOB_DOD/DOD label
    Private Sub lblPID_DOB_DOD_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        LblParentDateClick()
    End Sub
    '' This handles hovering the mouse on the lblPID_DOB_DOD/DOD label
    Private Sub lblPID_DOB_DOD_MouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        LblParentDateEnter()
    End Sub
    '' This prevents dims when leaving the lblPID_DOB_DOD/DOD label mouse over
    Private Sub lblPID_DOB_DOD_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        LblParentDateLeave()
    End Sub
    '#########################################
    '##########################################

    '##############################
    ' Handles the left and right map buttons mouse leave
    Private Sub lblMapLeft_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Map labels go through a leave handler of their own instead of
        ' HandleDynamicButtonMouseLeave, which the status labels share.
        HandleDynamicButtonMouseLeaveMap()
    End Sub
    Private Sub lblMapRight_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        HandleDynamicButtonMouseLeaveMap()
    End Sub

    ' handles lblStatusPOB, lblStatusParent, lblStatusSpouse, lblStatusSibling dynamic buttons mouse leave
    Private Sub lblStatusPOB_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        HandleDynamicButtonMouseLeave()
    End Sub
    Private Sub lblStatusParent_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        HandleDynamicButtonMouseLeave()
    End Sub
    Private Sub lblStatusSpouse_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        HandleDynamicButtonMouseLeave()
    End Sub

    Private Sub lblStatusSibling_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        HandleDynamicButtonMouseLeave()
    End Sub

    '#########################################
    '' This handles clicking on lblPID_DOB/DOD label CHILD SECTION
    Private Sub lblPID_DOB_DOD_child_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The child date label reuses the parent date handlers, so click, hover and leave act the
        ' same in both sections.
        LblParentDateClick()
    End Sub
    '' This handles hovering the mouse on the lblPID_DOB_DOD/DOD label
    Private Sub lblPID_DOB_DOD_child_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        LblParentDateEnter()
    End Sub
    '' This prevents dims when leaving the lblPID_DOB_DOD/DOD label mouse over
    Private Sub lblPID_DOB_DOD_child_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        LblParentDateLeave()
    End Sub
    '######################################
    '##############################
    'Handles hovering the add pic button
    Private Sub picZogAdd_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        BtnZogAddPic_MouseMove()
    End Sub
    'Handles clicking the add pic button
    Private Sub picZogAdd_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        BtnZogAddPic_MouseClick()
    End Sub
    '##################################################
    Private Sub lblLeft_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' lblLeft shares the status-label leave handler, not the map one.
        HandleDynamicButtonMouseLeave()
    End Sub

    ' handles lblStatusPOB, lblStatusParent, lblStatusSpouse, lblStatusSibling dynamic buttons mouse leave
    Private Sub lblPOB_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        HandleDynamicButtonMouseLeave()
    End Sub
    Private Sub lblParent_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        HandleDynamicButtonMouseLeave()
    End Sub
    Private Sub lblSpouse_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        HandleDynamicButtonMouseLeave()
    End Sub
    Private Sub lblSibling_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        HandleDynamicButtonMouseLeave()
    End Sub

    Private Sub lblMap_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        HandleDynamicButtonMouseLeaveMap()
    End Sub

    'Proxy classes for listView item sorting
    Public Class ListViewComparer
        Implements IComparer
        ' column to sort on
        Private m_ColumnNumber As Integer

        ' order to sort in
        Private m_SortOrder As SortOrder

        ' constructor
        Public Sub New(ByVal column_number As Integer, ByVal sort_order As SortOrder)
            ' column_number must not be negative. A negative value passes the Count check in
            ' Compare and then fails on the SubItems index.
            m_ColumnNumber = column_number
            m_SortOrder = sort_order
        End Sub

        ''' <summary>
        ''' Sorts by the text in column m_ColumnNumber. An item with fewer subitems than that column
        ''' counts as blank, so short rows still sort without an index error.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            ' Both arguments must be ListViewItem objects, or DirectCast throws
            ' InvalidCastException.
            Dim lvi_x As ListViewItem = DirectCast(x, ListViewItem)
            Dim lvi_y As ListViewItem = DirectCast(y, ListViewItem)

            ' handle comparing blank entries
            Dim x_txt As String
            If lvi_x.SubItems.Count <= m_ColumnNumber Then
                x_txt = ""
            Else
                x_txt = lvi_x.SubItems(m_ColumnNumber).Text
            End If
            Dim y_txt As String
            If lvi_y.SubItems.Count <= m_ColumnNumber Then
                y_txt = ""
            Else
                y_txt = lvi_y.SubItems(m_ColumnNumber).Text
            End If

            ' return result of comparison
            If m_SortOrder = SortOrder.Ascending Then
                ' String.Compare is case-sensitive and uses the current culture. Numbers and dates
                ' are compared as text, so "10" sorts before "9", and blank entries come first.
                Return String.Compare(x_txt, y_txt)
            Else
                ' Swapping the arguments reverses the order, so blanks come last. Any order other
                ' than Ascending, SortOrder.None included, ends up here and sorts descending.
                Return String.Compare(y_txt, x_txt)
            End If
        End Function
    End Class

End Class
