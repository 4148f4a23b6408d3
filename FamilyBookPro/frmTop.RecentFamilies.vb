' Holds the top-bar handlers of frmTop: switching between Show and Edit status behind read-only
' and license checks, the recent-families popup, ListView helpers, the family picture slideshow, a
' license error message and hand/arrow cursor hover effects. The recent-families list lives in
' CachedFams8.dat under AppPath, one comma-separated record per line. IsThereISFamilyCache sets
' famCacheExist and famCacheFileChanged from that file, and the family-list hover reads those
' flags to decide whether to show the popup and whether to reload it through ShowCacheFams. The
' slideshow shares Status, LstPicFam and tmrFamilyPic between the picture button, the list and the
' start/stop helpers.
Imports System.Math
Imports System.IO
Imports System.IO.Path
Imports System.Resources
Imports System.Reflection.Assembly
Imports System
Imports System.Net.Mail

Partial Public Class frmTop
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Toggles Status between "Show" and "Edit". The guards run in a fixed order and each one exits
    ''' early: read-only mode, a limited family under a "MyFamily" license, a license without edit
    ''' rights, and a size-limited view, which is handed to EditInDifferentSize instead. A Status
    ''' other than "Show" or "Edit" is left unchanged, but btnShowEdit still runs.
    ''' </summary>
    Private Sub BtnShow_Click_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ' Stops any pending top message first, so the message set below is the one that shows.
        tmrMessageStop()

        If DBWrite = False Then
            If aLang = "Heb" Then msgStr = "התוכנה במצב קריאה בלבד"
            If aLang = "Eng" Then msgStr = "Application In Read Only Mode"
            messageOnTop()
            Exit Sub
        End If


        ' MyFamilyPicAndInfo must run before the check because it is what sets
        ' MyFamilyPicAndInfoStatus for the family on display.
        If UserLicense = "MyFamily" Then
            MyFamilyPicAndInfo()
            If MyFamilyPicAndInfoStatus = "Limit" Then
                If aLang = "Heb" Then msgStr = "לא ניתן לערוך את המשפחה המוצגת"
                If aLang = "Eng" Then msgStr = "This Family Cannot be Edit"
                messageOnTop()
                Exit Sub
            End If
        End If


        ' Only "yeEdit" and "full" allow editing; every other licenseStatus value shows the
        ' no-license message.
        If licenseStatus = "yeEdit" Or licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If


        If SetSizeLimit = "Yes" Then
            EditInDifferentSize()
            Exit Sub
        End If


        ' The colour scheme is switched before the message appears, so the message shows against
        ' the new mode's colours.
        If Status = "Show" Then
            Status = "Edit"
            If aLang = "Heb" Then msgStr = "התוכנה במצב עריכה"
            If aLang = "Eng" Then msgStr = "Application in Edit Status"
            EditColor()
            messageOnTop()
        ElseIf Status = "Edit" Then
            Status = "Show"
            ShowColor()

            If aLang = "Heb" Then msgStr = "התוכנה במצב תצוגה"
            If aLang = "Eng" Then msgStr = "Application in Show Status"
            messageOnTop()
        End If

        btnShowEdit()

    End Sub

    Private Sub BtnShowFamilyList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnShowFamilyList.KeyDown
    End Sub

    ''' <summary>
    ''' Opens the recent-families popup next to the button. It does nothing when the cache file had
    ''' no lines (famCacheExist = 0) or when the family list is already showing, so the list is
    ''' reloaded at most once per showing, and only when the file was flagged as changed.
    ''' </summary>
    Private Sub BtnShowFamilyList_MouseEnter1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShowFamilyList.MouseEnter
        Me.Cursor = Cursors.Hand
        If famCacheExist = 0 Then Exit Sub
        If TlpFamilyList.Visible = True Then Exit Sub
        PnlCache.Visible = True
        PnlCache.BringToFront()

        PnlHide()
        ' Right-to-left layouts line up the panel's right edge 10 px inside the button's right
        ' edge. For example, a button at Left 500 and Width 100 with a panel 300 wide gives Left
        ' 500 + 100 - 300 - 10 = 290. Left-to-right English lines it up with the button's left
        ' edge. Any other aLang leaves the position as it was.
        If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
            PnlCache.Left = BtnShowFamilyList.Left + BtnShowFamilyList.Width - PnlCache.Width - 10
            PnlCache.Top = 0
        End If
        If aLang = "Eng" And aLangRtl = False Then
            PnlCache.Left = BtnShowFamilyList.Left
            PnlCache.Top = 0
        End If


        TlpFamilyList.Visible = True
        TlpUserList.Visible = False

        TlpFamilyList.Top = 0
        TlpFamilyList.Left = 5
        TlpFamilyList.Width = PnlCache.Width - 10
        TlpFamilyList.Height = PnlCache.Height - 5


        ' Rows carry four values (the item text plus three subitems from ShowCacheFams). Only
        ' column 2 is kept visible, at 82% of the table width; for example, a width of 300 gives
        ' 246. Columns 0, 1 and 3 stay in the data but are hidden by a width of 0.
        LstFamily.Columns(0).Width = 0
        LstFamily.Columns(1).Width = 0
        LstFamily.Columns(2).Width = TlpFamilyList.Width * 0.82
        LstFamily.Columns(3).Width = 0

        ' Clearing the flag after the reload means later hovers reuse the rows already in the list
        ' until IsThereISFamilyCache flags the file again.
        If famCacheFileChanged = True Then
            ShowCacheFams()
            famCacheFileChanged = False
        End If
    End Sub

    Private Sub BtnShowFamilyList_MouseLeave1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShowFamilyList.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Checks whether the recent-families file has any lines. It creates an empty file if none
    ''' exists, so an empty or new file gives famCacheExist = 0. Any content sets famCacheExist = 1
    ''' and marks the list for reloading on the next hover.
    ''' </summary>
    Private Sub IsThereISFamilyCache()
        Dim CachedFamsCache8PathStr As String = AppPath & "\CachedFams8.dat"
        If System.IO.File.Exists(CachedFamsCache8PathStr) = False Then System.IO.File.Create(CachedFamsCache8PathStr).Dispose()
        Dim Normalizer As FileAttributes = FileAttributes.Normal
        ' The file's attribute is set to Normal while it is worked on and set back to Hidden at
        ' the end of the method. A caller that reads or writes the file between these steps has to
        ' follow the same pattern.
        System.IO.File.SetAttributes(CachedFamsCache8PathStr, Normalizer)

        Dim file9 As System.IO.StreamReader
        file9 = New System.IO.StreamReader(CachedFamsCache8PathStr)

        famCacheExist = 0
        Dim CachedArray As String() = System.IO.File.ReadAllLines(CachedFamsCache8PathStr)
        If CachedArray.Length = 0 Then
            famCacheExist = 0
        Else
            famCacheExist = 1
            famCacheFileChanged = True
        End If

        file9.Close()

        Dim Hidder As FileAttributes = FileAttributes.Hidden
        System.IO.File.SetAttributes(CachedFamsCache8PathStr, Hidder)
    End Sub

    Private Sub BtnShowFamilyList_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnShowFamilyList.MouseMove


    End Sub

    ''' <summary>
    ''' Fills LstFamily from the cache file. Records whose date field starts with today's date (the
    ''' first eight characters equal DateY + DateM + DateD joined together) are added at once, in
    ''' file order. All other records are first copied into the CachedFamsCache0 to CachedFamsCache3
    ''' arrays and added afterwards, so today's families always come first.
    ''' </summary>
    Private Sub ShowCacheFams()
        LstFamily.Items.Clear()

        CachedFamsCacheNum = 0

        Dim CachedFamsCache8PathStr As String = AppPath & "\CachedFams8.dat"
        If System.IO.File.Exists(CachedFamsCache8PathStr) = False Then System.IO.File.Create(CachedFamsCache8PathStr).Dispose()
        Dim Normalizer As FileAttributes = FileAttributes.Normal
        System.IO.File.SetAttributes(CachedFamsCache8PathStr, Normalizer)

        Dim file9 As System.IO.StreamReader
        file9 = New System.IO.StreamReader(CachedFamsCache8PathStr)

        Dim CachedArr As String() = New String(3) {}

        While file9.Peek <> -1

            Dim line As String = file9.ReadLine()
            ' Each line needs at least four comma-separated fields, because index 3 is read
            ' without a check. A field that itself contains a comma would shift the fields after
            ' it.
            CachedArr = line.Split(New Char() {","c})

            If Mid((CachedArr(3)), 1, 8) = DateY + DateM + DateD Then
                ListViewMakeRow(LstFamily, (CachedArr(0)), CachedArr(1), CachedArr(2), CachedArr(3))
            Else
                ' The arrays are filled starting at index 1, so their capacity must be at least
                ' the number of records not dated today.
                CachedFamsCacheNum = CachedFamsCacheNum + 1
                CachedFamsCache0(CachedFamsCacheNum) = CachedArr(0)
                CachedFamsCache1(CachedFamsCacheNum) = CachedArr(1)
                CachedFamsCache2(CachedFamsCacheNum) = CachedArr(2)
                CachedFamsCache3(CachedFamsCacheNum) = CachedArr(3)
            End If

        End While

        Dim jCacheFams As Integer

        For jCacheFams = 1 To CachedFamsCacheNum
            ListViewMakeRow(LstFamily, (CachedFamsCache0(jCacheFams)), CachedFamsCache1(jCacheFams), CachedFamsCache2(jCacheFams), CachedFamsCache3(jCacheFams))
        Next

        file9.Close()

        Dim Hidder As FileAttributes = FileAttributes.Hidden
        System.IO.File.SetAttributes(CachedFamsCache8PathStr, Hidder)
    End Sub

    ''' <summary>
    ''' Sorts LstFamily on column 0 and marks the header with "&gt; " for ascending or "&lt; " for
    ''' descending. Because the column never changes, repeated calls alternate the order. First
    ''' call: m_SortingColumn is Nothing, so the order is ascending and the header becomes "&gt;
    ''' Name". Second call: the same column with "&gt; ", so the order is descending, and the header
    ''' is stripped to "Name" and then set to "&lt; Name". Third call: ascending again.
    ''' </summary>
    Private Sub SortBy()

        Dim CulomnNumber As Integer = 0

        Dim new_sorting_column As ColumnHeader = LstFamily.Columns(CulomnNumber)

        Dim sort_order As System.Windows.Forms.SortOrder
        If m_SortingColumn Is Nothing Then
            sort_order = System.Windows.Forms.SortOrder.Ascending
        Else

            If new_sorting_column.Equals(m_SortingColumn) Then

                If m_SortingColumn.Text.StartsWith("> ") Then
                    sort_order = System.Windows.Forms.SortOrder.Descending
                Else
                    sort_order = System.Windows.Forms.SortOrder.Ascending
                End If
            Else

                sort_order = System.Windows.Forms.SortOrder.Ascending
            End If


            ' Substring(2) drops the two-character marker. It assumes every header stored in
            ' m_SortingColumn was given a "> " or "< " prefix by an earlier call.
            m_SortingColumn.Text = _
                m_SortingColumn.Text.Substring(2)
        End If


        m_SortingColumn = new_sorting_column

        If sort_order = System.Windows.Forms.SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If


        LstFamily.ListViewItemSorter = New ListViewComparer(CulomnNumber, sort_order)

        LstFamily.Sort()

    End Sub


    ''' <summary>
    ''' Takes its arguments in pairs of title and alignment, so it needs an even count; an odd count
    ''' would read past the end at col + 1. A width of -1 makes the ListView size each column to its
    ''' longest item.
    ''' </summary>
    Private Sub ListViewMakeColumnHeaders(ByVal lvw As ListView, ByVal ParamArray header_info() As Object)


        lvw.Columns.Clear()


        For col As Integer = header_info.GetLowerBound(0) To header_info.GetUpperBound(0) Step 2


            lvw.Columns.Add( _
                CStr(header_info(col)), -1, _
                CType(header_info(col + 1), HorizontalAlignment))
        Next col
    End Sub


    ''' <summary>
    ''' Adds one row: item_title becomes the first column and each following string fills the next
    ''' subitem column in order.
    ''' </summary>
    Private Sub ListViewMakeRow( _
        ByVal lvw As ListView, _
        ByVal item_title As String, _
        ByVal ParamArray subitem_titles() As String)

        Dim new_item As ListViewItem = lvw.Items.Add(item_title)


        For subitem = subitem_titles.GetLowerBound(0) To _
            subitem_titles.GetUpperBound(0)

            new_item.SubItems.Add(subitem_titles(subitem))
        Next subitem
    End Sub

    ''' <summary>
    ''' Hides the cache panel before checking userCacheExist, so with no user cache the pointer
    ''' leaves no popup behind. When there is a cache, the same panel is reused, the family table is
    ''' swapped for the user table and the user list is cleared.
    ''' </summary>
    Private Sub BtnShowUsersList_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShowUsersList.MouseEnter
        Me.Cursor = Cursors.Hand
        PnlCache.Visible = False

        PnlHide()

        If userCacheExist = 0 Then Exit Sub

        PnlCache.Visible = True

        ' Uses the same right-edge alignment as the right-to-left family popup, but without
        ' checking the language.
        PnlCache.Left = BtnShowUsersList.Left + BtnShowUsersList.Width - PnlCache.Width - 10
        PnlCache.Top = 0


        TlpUserList.Dock = DockStyle.Fill
        TlpFamilyList.Visible = False
        TlpUserList.Visible = True
        LstUsers.Items.Clear()


    End Sub

    Private Sub BtnShowUsersList_MouseLeave1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShowUsersList.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub



    Private Sub BtnShowUsersList_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnShowUsersList.MouseMove
    End Sub

    Private Sub BtnSaveDragPic_MouseLeave1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSaveDragPic.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnSaveDragPic_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnSaveDragPic.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub


    Private Sub BtnSaveDragPicCancel_MouseLeave1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSaveDragPicCancel.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub BtnSaveDragPicCancel_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnSaveDragPicCancel.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub BtnEnd_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEnd.MouseEnter

        PnlHide()

    End Sub

    Private Sub BtnEnd_MouseLeave1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEnd.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnEnd_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnEnd.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub BtnShow_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShow.MouseEnter
        PnlHide()
    End Sub

    Private Sub BtnShow_MouseLeave1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShow.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnShow_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnShow.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub txtPassword_KeyDown2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub txtPassword_TextChanged_2(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Maps ErrorCodeNum to a fixed code string in Hebrew or English. Values that have no branch,
    ''' such as 10 or anything above 15, leave the string empty. Only when licenseStatus is "no"
    ''' does it show anything: it shows a message box with the contact line and the code, then ends
    ''' the program with End.
    ''' </summary>
    Private Sub ErrorCodeNumMessage()
        Dim ErrorCodeMessageStr As String = ""
        Dim ErrorUrgentMessageStr = "support@mail.example" & "  -  "
        If ErrorCodeNum = 1 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & "5201111"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5201111"
        End If
        If ErrorCodeNum = 2 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & "5202222"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5202222"
        End If
        If ErrorCodeNum = 3 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & " " & "5203333"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5203333"
        End If
        If ErrorCodeNum = 4 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & " " & "5204444"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5204444"
        End If
        If ErrorCodeNum = 5 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & " " & "5205555"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5205555"
        End If
        If ErrorCodeNum = 6 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & " " & "5206666"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5206666"
        End If
        If ErrorCodeNum = 7 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & " " & "5207777"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5207777"
        End If
        If ErrorCodeNum = 8 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & " " & "5208888"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5208888"
        End If
        If ErrorCodeNum = 9 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & " " & "5209999"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5209999"
        End If
        If ErrorCodeNum = 11 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & " " & "5200001"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5200001"
        End If
        If ErrorCodeNum = 12 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & " " & "5200012"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5200012"
        End If
        If ErrorCodeNum = 13 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & " " & "5200013"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5200013"
        End If

        If ErrorCodeNum = 14 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & " " & "5200014"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5200014"
        End If

        If ErrorCodeNum = 15 Then
            If aLang = "Heb" Then ErrorCodeMessageStr = "תקלה מספר:" & " " & "5200015"
            If aLang = "Eng" Then ErrorCodeMessageStr = "Error Number:" & " " & "5200015"
        End If

        If licenseStatus = "no" Then
            If aLang = "Heb" Then
                MsgBox("יש בעיה עם הרישיון, נא צור קשר עם התמיכה. התוכנה תיסגר" & vbCrLf & ErrorUrgentMessageStr & ErrorCodeMessageStr, MsgBoxStyle.OkOnly, MessageBoxOptions.RightAlign)
                End
            End If
            If aLang = "Eng" Then
                MsgBox("There Is a Problem With the License, Please Contact Our Support. The Application will End Now" & vbCrLf & ErrorUrgentMessageStr & ErrorCodeMessageStr)
                End
            End If
        End If


        ' When aLang is neither "Heb" nor "Eng", neither message box runs, so this check still
        ' ends the program, without showing a message.
        If licenseStatus = "no" Then
            End
        End If
    End Sub


    Private Sub BtnPassword_Click_3(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnPassword_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub BtnPassword_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Cursor = Cursors.Hand
    End Sub


    Private Sub BtnAbout_Click_2(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub BtnAbout_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub BtnAbout_MouseMove2(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub


    Private Sub tlpTopTop_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tlpTopTop.MouseMove

    End Sub

    Private Sub TableLayoutPanel1_Paint_1(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tlpTopTop.Paint

    End Sub

    Private Sub lLblEmail_LinkClicked_2(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lLblEmail.LinkClicked
        ' On Error Resume Next means that if no mail handler is registered, the click does nothing
        ' instead of raising an error.
        On Error Resume Next
        Process.Start("Mailto:support@mail.example")
    End Sub

    Private Sub lLblWedSite_LinkClicked_2(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lLblWedSite.LinkClicked
        ' Opens the site in the default browser; launch errors are ignored in the same way.
        On Error Resume Next
        Process.Start("http://www.site.example")
    End Sub

    Private Sub cmbView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbView.Click


        ' Each check pairs a Hebrew view name in the combo with the SetSize code of the view
        ' already in use, and returns when they match.
        If cmbView.Text = "מלא" And SetSize = "Full" Then Exit Sub
        If cmbView.Text = "גדול" And SetSize = "Big" Then Exit Sub
        If cmbView.Text = "רציף" And SetSize = "Seq" Then Exit Sub
        If cmbView.Text = "מפה" And SetSize = "Map" Then Exit Sub

    End Sub

    Private Sub cmbView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbView.KeyUp

    End Sub

    Private Sub cmbView_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbView.MouseUp

    End Sub

    Private Sub cmbView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)



    End Sub

    Private Sub PnlPicBig_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

    ''' <summary>
    ''' Reapplies the chosen colours on every repaint of the form, but only once a colour has been
    ''' selected (ColorSelectInt is not 0).
    ''' </summary>
    Private Sub frmTop_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If ColorSelectInt <> 0 Then

            editButtonShow()

            setColor()
        End If
    End Sub

    Private Sub editButtonShow()

        ' ColorSelectIntHigh is read as a packed ARGB integer, so its alpha byte also sets the
        ' transparency of these three buttons.
        BtnPicFam.BackColor = Color.FromArgb(ColorSelectIntHigh)
        BtnHistory.BackColor = Color.FromArgb(ColorSelectIntHigh)
        BtnVideo.BackColor = Color.FromArgb(ColorSelectIntHigh)

    End Sub

    Private Sub PnlSet_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PnlSet.DragDrop




    End Sub

    Private Sub PnlSet_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PnlSet.DragEnter

    End Sub

    Private Sub PnlSet_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PnlSet.DragOver

    End Sub

    Private Sub PnlSet_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlSet.MouseClick
        PanelsHide()

    End Sub

    ''' <summary>
    ''' Hides the large picture, events and apps panels together. A click on PnlSet calls it to
    ''' dismiss whichever one is open.
    ''' </summary>
    Private Sub PanelsHide()

        PnlBigPic.Visible = False
        PnlEvents.Visible = False
        PnlMyFamilyApps.Visible = False

    End Sub

    ''' <summary>
    ''' Any movement over PnlSet hides the large picture, while the events panel stays open as long
    ''' as the pointer is inside its bounds.
    ''' </summary>
    Private Sub PnlSet_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlSet.MouseMove
        PnlBigPic.Visible = False
        ' Under Mono PnlSet is also moved as the pointer crosses into the events panel on it.
        If Not PnlEvents.Bounds.Contains(e.Location) Then PnlEvents.Visible = False
    End Sub


    ''' <summary>
    ''' In Show status this fills LstPicFam with the numbers 1 to p_StrFamilyPicturesMax, opens the
    ''' picture panel and starts the slideshow timer. With a maximum of 0 the list stays empty. In
    ''' Edit status it opens the picture editor for the family in ShowLoaderString and turns off the
    ''' interval selector.
    ''' </summary>
    Private Sub ShowFamilyPics()

        If Status = "Show" Then
            LstPicFam.Items.Clear()
            For iPicFamVideo = 1 To p_StrFamilyPicturesMax
                LstPicFam.Items.Add(iPicFamVideo)
            Next

            TlpPicFam.Visible = True
            BtnPicFam.Visible = False
            BtnPicClose.Visible = True
            LstPicFam.Visible = True
            BtnPicStartFam.Visible = True

            PnlPicFam.BorderStyle = BorderStyle.FixedSingle

            PnlPicFam.Visible = True
            cmbPicReplaceTime.Enabled = True
            TmrFamilyPicTrue()


        End If

        If Status = "Edit" Then

            ' EditPicForm = "Family" is set before frmEditPicShow is called, so the editor knows
            ' which set of pictures it is working on.
            EditPicForm = "Family"
            If aLang = "Heb" Then frmEditPic.Text = "עריכה והוספה תמונות של משפחת " & ShowLoaderString
            If aLang = "Eng" Then frmEditPic.Text = "Edit and Add Pictures to " & ShowLoaderString
            cmbPicReplaceTime.Enabled = False
            frmEditPicShow()

        End If

    End Sub

    Private Sub BtnPicFam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPicFam.Click

        ShowFamilyPics()

    End Sub

    Private Sub PicPicFam_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PicPicFam_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub PicPicFam_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)


    End Sub

    ''' <summary>
    ''' Stops the slideshow and shows the play state: a green button with the play icon. The icon is
    ''' changed only if the file is found in FBIconPath; otherwise the old icon stays and only the
    ''' colour changes.
    ''' </summary>
    Private Sub TmrFamilyPicFalse()
        findIfIconExistStr = FBIconPath & "\FB_Play.ico"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnPicStartFam, findIfIconExistStr)

        BtnPicStartFam.BackColor = Color.Green
        tmrFamilyPic.Enabled = False
    End Sub

    ''' <summary>
    ''' Starts the slideshow and shows the stop state: a red button with the stop icon. PicTiming is
    ''' in seconds, so a value of 5 gives a 5000 ms interval.
    ''' </summary>
    Private Sub TmrFamilyPicTrue()
        findIfIconExistStr = FBIconPath & "\FB_Stop.ico"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnPicStartFam, findIfIconExistStr)

        BtnPicStartFam.BackColor = Color.Red
        tmrFamilyPic.Enabled = True
        tmrFamilyPic.Interval = PicTiming * 1000
    End Sub

    ''' <summary>
    ''' A manual selection stops the slideshow, so the timer does not move away from the picture the
    ''' user picked.
    ''' </summary>
    Private Sub LstPicFam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstPicFam.Click

        TmrFamilyPicFalse()
    End Sub

    Private Sub LstPicFam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LstPicFam.KeyDown
        TmrFamilyPicFalse()
    End Sub


    Private Sub LstPicFam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LstPicFam.KeyPress
    End Sub

    ''' <summary>
    ''' Shows the selected picture, copies its number into iPic and resizes the large-picture
    ''' layout. The list text must be an item number, because it is converted to an integer.
    ''' </summary>
    Private Sub LstPicFam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstPicFam.SelectedIndexChanged

        ShowFamilyPictures()
        iPic = LstPicFam.Text

        TlpBigPicSize()



    End Sub

    ''' <summary>
    ''' Looks up the picture's name, title and size code by its number in the p_strfamily arrays.
    ''' The file name is joined onto FBPicFolderLocation.
    ''' </summary>
    Private Sub ShowFamilyPictures()

        PicPicFam.Visible = True
        LblPicFam.Visible = True

        Dim iPicFamVideo As Integer = LstPicFam.Text


        ' The size code picks the column widths: "L" gives the middle column almost all the width
        ' (0.5 / 99 / 0.5), and "H" narrows it to 70 with 5 and 25 on the sides. Any other code
        ' keeps the widths from the previous picture.
        If p_strfamilyPicSize(iPicFamVideo) = "L" Then
            With TlpPicPic
                .ColumnStyles(0).Width = 0.5
                .ColumnStyles(1).Width = 99
                .ColumnStyles(2).Width = 0.5
            End With
        End If
        If p_strfamilyPicSize(iPicFamVideo) = "H" Then
            With TlpPicPic
                .ColumnStyles(0).Width = 5
                .ColumnStyles(1).Width = 70
                .ColumnStyles(2).Width = 25
            End With
        End If


        findIfPicExistStr = FBPicFolderLocation & "\" & p_strfamilyPicName(iPicFamVideo)
        findIfPicExist()
        ' Image loading does not map "\" to the system's separator as the file calls do under Mono.
        findIfPicExistStr = findIfPicExistStr.Replace("\", IO.Path.DirectorySeparatorChar)

        ' Uses whatever path findIfPicExist leaves in findIfPicExistStr. Mono's PictureBox cannot
        ' start a second load of the same file while the first runs (the slideshow tick asks twice).
        If PicPicFam.ImageLocation <> findIfPicExistStr Then PicPicFam.ImageLocation = findIfPicExistStr

        ' The large view follows the slideshow only while it is visible, and only when its path
        ' differs, for the same reason as the check above.
        If PicBig.Visible = True And PicBig.ImageLocation <> findIfPicExistStr Then PicBig.ImageLocation = findIfPicExistStr


        ' StretchImage fills the box, so the image's proportions depend on the column widths
        ' chosen above.
        PicPicFam.SizeMode = PictureBoxSizeMode.StretchImage

        LblPicFam.Text = p_strfamilyPicTitle(iPicFamVideo)

    End Sub


    Private Sub Button1_Click_3(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TlpAbout_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpAbout.Paint

    End Sub


    ''' <summary>
    ''' Prepares the family edit form for the family on display: it sets the edit mode and family
    ''' id, looks up the family's position in the father and mother id lists, and then opens the
    ''' form.
    ''' </summary>
    Private Sub BtnEditFamInfo_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEditFamInfo.Click

        FormFocusFamily = "EditFamily"
        m_StrFamId = loadedFamId

        ' Each loop stores the last matching position: the father's order in GarosFamOrderNum, the
        ' mother's in GrosaFamOrderNum. With no match, each keeps its earlier value.
        For A = 1 To g_StrFamIdMaxAba
            ' The maximums are assigned inside the loops, so when a list is empty the loop does
            ' not run and its old maximum is kept.
            GarosFamOrderMax = g_StrFamIdMaxAba
            If g_StrFamIdsAba(A) = loadedFamId Then
                GarosFamOrderNum = A
            End If
        Next
        For I = 1 To g_StrFamIdMaxIma
            GrosaFamOrderMax = g_StrFamIdMaxIma
            If g_StrFamIdsIma(I) = loadedFamId Then
                GrosaFamOrderNum = I
            End If
        Next

        ' Called only after the id and both positions are set, because the family form reads these
        ' shared values when it opens.
        frmFamilyShow()

    End Sub

    Private Sub PnlSet_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlSet.Paint

    End Sub




    Private Sub BtnEditFamInfo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEditFamInfo.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnEditFamInfo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnEditFamInfo.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub BtnHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


End Class
