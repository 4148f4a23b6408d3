' Switches the main form between its four view modes (Full, Big, Seq and Map) and builds the date
' text shown for the current relative. A change in cmbView sets SetSize and SetSizeLimit and then
' calls RefreshViewSize. RefreshViewSize clears the cards added at run time, lays out the column
' tables for the chosen mode, shows a wait form, warns when editing is not available, and reloads
' the family through tmrtst_Tick when one is already loaded. DateFormatIndexSet reads the per-user
' date arrays at index iUser and writes one string to m_StrUsersDateFormat, using SplitBySpace for
' the Hebrew dates. The cache-label handlers delete two cache files next to the application and
' report it in the current language.
Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    Private Sub DateFormatIndexSet()
        ' With iUser at 0 there is no current relative, so m_StrUsersDateFormat keeps its previous
        ' value.
        If iUser = 0 Then Exit Sub
        Dim calStart, calEnd, strStart, strEnd As String
        ' Indexes 0 to 2 use the civil dates, and their length gives the pattern: 10 characters is
        ' dd/mm/yyyy, 7 is mm/yyyy and 4 is yyyy.
        If DateFormatIndex = 0 Or DateFormatIndex = 1 Or DateFormatIndex = 2 Then
            calStart = m_StrUsersDateStr(iUser)
            calEnd = m_StrUsersEDateStr(iUser)
            ' The code treats the all-ones values in each of the three patterns as no date and
            ' turns them into empty strings before any year is taken.
            If calStart = "11/11/1111" Or calStart = "11/1111" Or calStart = "1111" Then calStart = ""
            If calEnd = "11/11/1111" Or calEnd = "11/1111" Or calEnd = "1111" Then calEnd = ""
            m_StrUsersDateFormat = calStart
            ' Index 1 keeps only the start year, so "05/03/1950" becomes Mid(…, 7, 4) = "1950",
            ' and "03/1950" becomes Mid(…, 4, 4) = "1950".
            If DateFormatIndex = 1 Then
                m_StrUsersDateFormat = ""
                If Len(calStart) = 4 Then m_StrUsersDateFormat = calStart
                If Len(calStart) = 7 Then m_StrUsersDateFormat = Mid(calStart, 4, 4)
                If Len(calStart) = 10 Then m_StrUsersDateFormat = Mid(calStart, 7, 4)
            End If
            ' Index 2 builds a year range. For example, "05/03/1950" to "2010" gives "1950 -
            ' 2010", no end date gives "1950", and an end date with no start gives "X - 2010".
            If DateFormatIndex = 2 Then
                Dim calEndYear As String = ""
                If Len(calStart) = 4 Then strStart = calStart
                If Len(calStart) = 7 Then strStart = Mid(calStart, 4, 4)
                If Len(calStart) = 10 Then strStart = Mid(calStart, 7, 4)

                If Len(calEnd) = 4 Then calEndYear = calEnd
                If Len(calEnd) = 7 Then calEndYear = Mid(calEnd, 4, 4)
                If Len(calEnd) = 10 Then calEndYear = Mid(calEnd, 7, 4)

                If calEndYear <> "" And strStart <> "" Then m_StrUsersDateFormat = strStart & " - " & calEndYear
                If calEndYear = "" Then m_StrUsersDateFormat = strStart
                If calEndYear <> "" And strStart = "" Then m_StrUsersDateFormat = "X" & " - " & calEndYear
            End If
        End If

        ' Index 3 shows the stored Hebrew date unchanged.
        If DateFormatIndex = 3 Then
            m_StrUsersDateFormat = m_StrUsersHebDate(iUser)
        End If
        ' Indexes 4 and 5 take the last space-separated word of the Hebrew date texts, found
        ' through SplitBySpace.
        If DateFormatIndex = 4 Or DateFormatIndex = 5 Then
            strEnd = "" : strStart = ""
            Dim strTempEndYear As String = ""
            If m_StrUsersHebDate(iUser) <> "" Then
                StrSplitBySpace = m_StrUsersHebDate(iUser) : SplitBySpace()
                strTempEndYear = StrSplictStr(StrSplitMax)
            End If
            ' Index 4 gives that last word of m_StrUsersHebDate alone, or an empty string when
            ' that date is empty.
            If DateFormatIndex = 4 Then m_StrUsersDateFormat = strTempEndYear

            If DateFormatIndex = 5 Then
                ' An empty or all-ones end date falls back to the single word. Otherwise the
                ' result is the last word of m_StrUsersHebEDate, then " - ", then the last word of
                ' m_StrUsersHebDate.
                If m_StrUsersHebEDate(iUser) = "" Or m_StrUsersHebEDate(iUser) = "11/11/1111" Then
                    m_StrUsersDateFormat = strTempEndYear
                Else

                    StrSplitBySpace = m_StrUsersHebEDate(iUser) : SplitBySpace()
                    strStart = StrSplictStr(StrSplitMax)
                    m_StrUsersDateFormat = strStart & " - " & strTempEndYear
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills StrSplictStr from index 1 upward and leaves StrSplitMax as the word count, so
    ''' StrSplictStr(StrSplitMax) is the last word. For example, "a b c" fills indexes 1 to 3 and
    ''' sets the count to 3, and double spaces add empty entries.
    ''' </summary>
    Private Sub SplitBySpace()
        StrSplitMax = 0
        Dim words1() As String = StrSplitBySpace.Split(New [Char]() {" "c})
        For Each s In words1
            StrSplitMax += 1
            StrSplictStr(StrSplitMax) = s
        Next
    End Sub

    Private Sub PicBigR_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmbView_SelectedIndexChanged_2(sender As Object, e As EventArgs)
    End Sub

    Private Sub CmbSetLang_SelectedIndexChanged_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub lblEnterPassword_Click(sender As Object, e As EventArgs) Handles lblEnterPassword.Click

    End Sub

    Private Sub lblFamilyCacheDel_Click(sender As Object, e As EventArgs) Handles lblFamilyCacheDel.Click
        ' Creating the file first lets SetAttributes run without a missing-file error.
        Dim filename As String = AppPath & "\CachedFams8.dat"
        If Not System.IO.File.Exists(filename) Then System.IO.File.Create(filename).Dispose()

        Dim attributes As System.IO.FileAttributes
        ' Setting the attributes to Normal clears read-only before the delete.
        attributes = System.IO.FileAttributes.Normal
        System.IO.File.SetAttributes(filename, attributes)
        ' A failed delete is ignored, and the panel, flag and message below still run.
        Try
            System.IO.File.Delete(filename)
        Catch ex As Exception

        End Try
        PnlCache.Visible = False
        ' famCacheExist at 0 records that no family cache is present.
        famCacheExist = 0

        ' A language other than "Heb" or "Eng" leaves msgStr unchanged before messageOnTop.
        If aLang = "Heb" Then msgStr = "היסטורית המשפחות שנטענו, נמחקה"
        If aLang = "Eng" Then msgStr = "Loaded Families Cache Deleted"
        messageOnTop()
    End Sub

    ''' <summary>
    ''' Does the same as the family-cache handler but for CachedUser8.dat, and clears
    ''' userCacheExist.
    ''' </summary>
    Private Sub lblUsersCacheDel_Click(sender As Object, e As EventArgs) Handles lblUsersCacheDel.Click
        Dim filename As String = AppPath & "\CachedUser8.dat"
        If Not System.IO.File.Exists(filename) Then System.IO.File.Create(filename).Dispose()

        Dim attributes As System.IO.FileAttributes
        attributes = System.IO.FileAttributes.Normal
        System.IO.File.SetAttributes(filename, attributes)
        Try
            System.IO.File.Delete(filename)
        Catch ex As Exception

        End Try
        PnlCache.Visible = False
        userCacheExist = 0

        If aLang = "Heb" Then msgStr = "היסטורית בני המשפחה שנטענו, נמחקה"
        If aLang = "Eng" Then msgStr = "Loaded Relatives Cache Deleted"
        messageOnTop()
    End Sub

    Private Sub lblUsersCacheDel_MouseLeave(sender As Object, e As EventArgs) Handles lblUsersCacheDel.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' MouseMove fires over and over while the pointer is on the label, setting the hand cursor
    ''' each time, and MouseLeave puts the arrow back.
    ''' </summary>
    Private Sub lblUsersCacheDel_MouseMove(sender As Object, e As MouseEventArgs) Handles lblUsersCacheDel.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub lblFamilyCacheDel_MouseLeave(sender As Object, e As EventArgs) Handles lblFamilyCacheDel.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub lblFamilyCacheDel_MouseMove(sender As Object, e As MouseEventArgs) Handles lblFamilyCacheDel.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub TplTop_MouseMove(sender As Object, e As MouseEventArgs) Handles TplTop.MouseMove
        HidePanelsMouseMoveInFamilyShow()
    End Sub

    Private Sub TplTop_Paint(sender As Object, e As PaintEventArgs) Handles TplTop.Paint

    End Sub

    Private Sub LblHidePnlCache_Click(sender As Object, e As EventArgs) Handles LblHidePnlCache.Click

    End Sub

    ''' <summary>
    ''' Moving onto or leaving this label hides the cache panel, so clicking it has nothing to do.
    ''' </summary>
    Private Sub LblHidePnlCache_MouseLeave(sender As Object, e As EventArgs) Handles LblHidePnlCache.MouseLeave
        PnlCache.Visible = False
    End Sub

    Private Sub LblHidePnlCache_MouseMove(sender As Object, e As MouseEventArgs) Handles LblHidePnlCache.MouseMove
        PnlCache.Visible = False
    End Sub

    Private Sub TlpFamilyList_MouseLeave(sender As Object, e As EventArgs) Handles TlpFamilyList.MouseLeave
    End Sub

    Private Sub TlpFamilyList_MouseMove(sender As Object, e As MouseEventArgs) Handles TlpFamilyList.MouseMove
    End Sub

    Private Sub TlpFamilyList_Paint(sender As Object, e As PaintEventArgs) Handles TlpFamilyList.Paint
    End Sub

    Private Sub TlpUserList_MouseLeave(sender As Object, e As EventArgs) Handles TlpUserList.MouseLeave
    End Sub

    Private Sub TlpUserList_Paint(sender As Object, e As PaintEventArgs) Handles TlpUserList.Paint
    End Sub

    Private Sub CmbSetView_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CmbSetView.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Stops any running message timer before the view changes.
    ''' </summary>
    Private Sub cmbView_SelectedIndexChanged_3(sender As Object, e As EventArgs) Handles cmbView.SelectedIndexChanged
        tmrMessageStop()
        Dim oldSize As String = ""

        ' Only the Hebrew captions are mapped here. Any other caption leaves oldSize empty, so the
        ' early exit happens only when SetSize is also empty.
        If cmbView.Text = "מלא" Then oldSize = "Full"
        If cmbView.Text = "גדול" Then oldSize = "Big"
        If cmbView.Text = "רציף" Then oldSize = "Seq"
        If cmbView.Text = "מפה" Then oldSize = "Map"
        If SetSize = oldSize Then Exit Sub


        ' The index order of the combo box gives the mode: 0 Full, 1 Big, 2 Seq and 3 Map.
        If cmbView.SelectedIndex = 0 Then SetSize = "Full"
        If cmbView.SelectedIndex = 1 Then SetSize = "Big"
        If cmbView.SelectedIndex = 2 Then SetSize = "Seq"
        If cmbView.SelectedIndex = 3 Then SetSize = "Map"
        ' Every mode except Full is marked as limited, and EditInDifferentSize reads that mark to
        ' show its no-edit message.
        If SetSize = "Big" Or SetSize = "Seq" Or SetSize = "Map" Then
            SetSizeLimit = "Yes"
        Else
            SetSizeLimit = "No"
        End If

        ' PnlSetWL and PnlSetHT go back to 0 so the new view starts from zero offsets.
        PnlSetWL = 0 : PnlSetHT = 0

        RefreshViewSize()
    End Sub

    Private Sub ViewDisableEdit()
        Status = "Show"
        btnShowEdit()
    End Sub

    ''' <summary>
    ''' Column percentages for the normal view add up to 101 and share the width left after the
    ''' 40-pixel absolute column 9.
    ''' </summary>
    Private Sub TlpViewShow()
        For c = 0 To TlpView.ColumnCount - 1
            With TlpView.ColumnStyles(c)
                If c = 0 Then .SizeType = SizeType.Percent : .Width = 1
                If c = 1 Then .SizeType = SizeType.Percent : .Width = 21
                If c = 2 Then .SizeType = SizeType.Percent : .Width = 33
                If c = 3 Then .SizeType = SizeType.Percent : .Width = 1
                If c = 4 Then .SizeType = SizeType.Percent : .Width = 26
                If c = 5 Then .SizeType = SizeType.Percent : .Width = 1
                If c = 6 Then .SizeType = SizeType.Percent : .Width = 16
                If c = 7 Then .SizeType = SizeType.Percent : .Width = 1
                If c = 8 Then .SizeType = SizeType.Percent : .Width = 1
                If c = 9 Then .SizeType = SizeType.Absolute : .Width = 40
            End With
        Next
    End Sub

    ''' <summary>
    ''' Removes the run-time tables named "tlpFam" plus a number and "TlpSet" plus a number, over
    ''' the range tlpFamUp to tlpFamDown and over 0 to Dnum, so the next layout starts on an empty
    ''' PnlSet.
    ''' </summary>
    Private Sub ResetPnlSet()
        For c = tlpFamUp To tlpFamDown
            If PnlSet.Controls.ContainsKey("tlpFam" & c) Then PnlSet.Controls.RemoveByKey("tlpFam" & c)
        Next
        For c = 0 To Dnum
            If PnlSet.Controls.ContainsKey("TlpSet" & c) Then PnlSet.Controls.RemoveByKey("TlpSet" & c)
            If PnlSet.Controls.ContainsKey("tlpFam" & c) Then PnlSet.Controls.RemoveByKey("tlpFam" & c)
        Next
        For c = tlpFamUp To tlpFamDown
            If PnlSet.Controls.ContainsKey("TlpSet" & c) Then PnlSet.Controls.RemoveByKey("TlpSet" & c)
            If PnlSet.Controls.ContainsKey("tlpFam" & c) Then PnlSet.Controls.RemoveByKey("tlpFam" & c)
        Next
    End Sub

    Sub RefreshViewSize()
        ResetPnlSet()

        ' Full and Big use a docked, non-scrolling panel, and its size at this point is saved in
        ' PnlSetH and PnlSetW.
        If SetSize = "Full" Or SetSize = "Big" Then
            TlpViewShow()
            TplTopShowStatus()
            TlpScroolBar.Visible = False
            PnlSet.AutoScroll = False
            ScrollChoose = False
            tlpTopY = 0
            enableEditTlps()
            PnlSet.Dock = DockStyle.Fill
            PnlSetH = PnlSet.Height
            PnlSetW = PnlSet.Width

            BtnFamMoveMinus.Visible = True
            BtnFamMoveMinus.Enabled = True
            ' With no loaded family the method returns here, which skips the wait form, the
            ' no-edit message and the reload below.
            If Not loadedFamId <> 0 Then Exit Sub
            FormFocusLoader = "ShowWait"
            SetDorDownOrUp = "non"
            ' Big view cannot edit, so a card left in Edit status is switched back to Show.
            If SetSize = "Big" Then
                If Status = "Edit" Then
                    Status = "Show"
                    btnShowEdit()
                End If
            End If
            TmrActionEnable()
        End If

        ' Seq and Map reset the zoom track bar to 100, draw their own layout, turn editing off and
        ' hide the family-move button.
        If SetSize = "Seq" Or SetSize = "Map" Then
            TrackBar2.Value = 100
            trckbarValue = 100
            SetDorDownOrUp = "non"

            If SetSize = "Map" Then
                ShowMapAction()
            End If
            If SetSize = "Seq" Then
                ShowSeqAction()
            End If

            For c = 0 To tlpMapAction.ColumnCount - 1
                With tlpMapAction.ColumnStyles(c)
                    If c = 0 Then .SizeType = SizeType.Absolute : .Width = 35
                    If c = 1 Then .SizeType = SizeType.Absolute : .Width = 35
                    If c = 2 Then .SizeType = SizeType.Percent : .Width = 100
                    If c = 3 Then .SizeType = SizeType.Absolute : .Width = 30
                    If c = 4 Then .SizeType = SizeType.Absolute : .Width = 30
                    If c = 5 Then .SizeType = SizeType.Absolute : .Width = 35
                End With
            Next
            TplTopMapStatus()
            TlpScroolBar.Visible = False
            PnlHide()
            tlpTopY = -1
            StopAllFrmTopAction()
            ViewDisableEdit()
            DisableEditTlps()
            BtnFamMoveMinus.Visible = False
            BtnFamMoveMinus.Enabled = False

            ' A 600 by 400 AutoScrollMinSize keeps the panel scrollable when the window is smaller
            ' than that.
            PnlSetWMinSize = 600 : PnlSetHMinSize = 400

            If SetSize = "Map" Or SetSize = "Seq" Then
                PnlSet.AutoScrollMinSize = New Size(PnlSetWMinSize, PnlSetHMinSize)
                ' The half-overflow offsets are computed only when both minimums exceed the saved
                ' panel size. For example, a 500 by 300 panel gives PWw = 50 and PHh = 50.
                If PnlSetWMinSize > PnlSetW And PnlSetHMinSize > PnlSetH Then
                    PWw = (PnlSetWMinSize - PnlSetW) / 2
                    PHh = (PnlSetHMinSize - PnlSetH) / 2
                End If

                lblParentNameXFontSize = "16" : lblParentDateXFontSize = "9" : arrBtnXFontSize = "9"
            End If

            PnlSet.Focus()
            ' The scroll step height comes from TlpStart's current height.
            ScrollChooseH = TlpStart.Height


            ' In these modes column 8 takes 73 percent and columns 2 to 7 shrink to 1 percent
            ' each.
            For c = 0 To TlpView.ColumnCount - 1
                With TlpView.ColumnStyles(c)
                    If c = 0 Then .SizeType = SizeType.Percent : .Width = 1
                    If c = 1 Then .SizeType = SizeType.Percent : .Width = 20
                    If c = 2 Then .SizeType = SizeType.Percent : .Width = 1
                    If c = 3 Then .SizeType = SizeType.Percent : .Width = 1
                    If c = 4 Then .SizeType = SizeType.Percent : .Width = 1
                    If c = 5 Then .SizeType = SizeType.Percent : .Width = 1
                    If c = 6 Then .SizeType = SizeType.Percent : .Width = 1
                    If c = 7 Then .SizeType = SizeType.Percent : .Width = 1
                    If c = 8 Then .SizeType = SizeType.Percent : .Width = 73
                    If c = 9 Then .SizeType = SizeType.Percent : .Width = 1
                End With
            Next

            ' Runs TplTopMapStatus again after TlpView is re-laid, so column 11 is sized from
            ' TplTop's width at that moment, and the scroll bar that was hidden above is shown.
            TplTopMapStatus()
            TlpScroolBar.Visible = True
        End If

        ' The plain loader is hidden, and loaderShow carries the localized "refreshing" message
        ' while the work runs.
        My.Forms.loader.Hide()
        My.Forms.loaderShow.Show()
        If aLang = "Heb" Then
            My.Forms.loaderShow.lblMessageOnly.Text = "מרענן תצוגה"
            My.Forms.loaderShow.lblMessageOnlyTop.Text = "נא המתן ..."
        End If

        If aLang = "Eng" Then
            My.Forms.loaderShow.lblMessageOnly.Text = "Refreshing View"
            My.Forms.loaderShow.lblMessageOnlyTop.Text = "Please Wait ..."
        End If

        EditInDifferentSize()
        BtnSeqPrintScreen.Focus()
        ' The loaded family is rebuilt for the new mode only when FamilyAlreayLoaded is set.
        If FamilyAlreayLoaded Then tmrtst_Tick()
        ' DoEvents lets pending window messages, such as repaints, run before the loader form is
        ' closed and disposed.
        System.Windows.Forms.Application.DoEvents()
        My.Forms.loader.Close() : My.Forms.loader.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the loaded family's card again in the view just chosen.
    ''' </summary>
    Private Sub tmrtst_Tick()
        ' It has no Handles clause, and in this code it runs only as a direct call from
        ' RefreshViewSize.
        LoadOrRefresh = "Load"
        loadFamily()
    End Sub

    Private Sub EditInDifferentSize()
        ' Full view sets SetSizeLimit to "No", so it gets no message. Each limited mode gets its
        ' own text in the current language.
        If SetSizeLimit = "Yes" Then

            If SetSize = "Big" Then
                If aLang = "Heb" Then msgStr = "במצב גדול לא ניתן לערוך"
                If aLang = "Eng" Then msgStr = "Edit is Not Available In Big View"
            End If
            If SetSize = "Seq" Then
                If aLang = "Heb" Then msgStr = "במצב רציף לא ניתן לערוך"
                If aLang = "Eng" Then msgStr = "Edit is Not Available In Seq View"
            End If
            If SetSize = "Map" Then
                If aLang = "Heb" Then msgStr = "במצב מפה לא ניתן לערוך"
                If aLang = "Eng" Then msgStr = "Edit is Not Available In Map View"
            End If
            messageOnTop()
        End If
    End Sub

    ''' <summary>
    ''' Top-bar layout for Full and Big. The two 50 percent columns, 6 and 12, split whatever width
    ''' the absolute columns leave, and column 8 is 140 pixels wide.
    ''' </summary>
    Private Sub TplTopShowStatus()
        For c = 0 To TplTop.ColumnCount - 1
            With TplTop.ColumnStyles(c)
                If c = 0 Then .SizeType = SizeType.Absolute : .Width = 107
                If c = 1 Then .SizeType = SizeType.Absolute : .Width = 1
                If c = 2 Then .SizeType = SizeType.Absolute : .Width = 107
                If c = 3 Then .SizeType = SizeType.Absolute : .Width = 30
                If c = 4 Then .SizeType = SizeType.Absolute : .Width = 45
                If c = 5 Then .SizeType = SizeType.Absolute : .Width = 1
                If c = 6 Then .SizeType = SizeType.Percent : .Width = 50
                If c = 7 Then .SizeType = SizeType.Absolute : .Width = 159
                If c = 8 Then .SizeType = SizeType.Absolute : .Width = 140
                If c = 9 Then .SizeType = SizeType.Absolute : .Width = 1
                If c = 10 Then .SizeType = SizeType.Absolute : .Width = 1
                If c = 11 Then .SizeType = SizeType.Absolute : .Width = 1
                If c = 12 Then .SizeType = SizeType.Percent : .Width = 50
                If c = 13 Then .SizeType = SizeType.Absolute : .Width = 355
                If c = 14 Then .SizeType = SizeType.Absolute : .Width = 25
                If c = 15 Then .SizeType = SizeType.Absolute : .Width = 70
            End With
        Next
        BtnSaveDragPic.Visible = False : BtnSaveDragPicCancel.Visible = False
        PnlMapAction.Visible = False
        ' BtnShow appears only when a family is loaded. Otherwise its visibility is left as it
        ' was.
        If loadedFamId <> 0 Then BtnShow.Visible = True
    End Sub

    Private Sub TplTopMapStatus()
        ' Column 11 takes TplTop's width minus 910. For example, a 1400-pixel bar gives 490
        ' pixels, replacing the 140-pixel column 8 of the Full and Big layout.
        Dim LblLang8Width As Integer = TplTop.Width
        LblLang8Width = LblLang8Width - 900 - 10

        For c = 0 To TplTop.ColumnCount - 1
            With TplTop.ColumnStyles(c)
                If c = 0 Then .SizeType = SizeType.Absolute : .Width = 107
                If c = 1 Then .SizeType = SizeType.Absolute : .Width = 1
                If c = 2 Then .SizeType = SizeType.Absolute : .Width = 107
                If c = 3 Then .SizeType = SizeType.Absolute : .Width = 30
                If c = 4 Then .SizeType = SizeType.Absolute : .Width = 45
                If c = 5 Then .SizeType = SizeType.Absolute : .Width = 1
                If c = 6 Then .SizeType = SizeType.Percent : .Width = 50
                If c = 7 Then .SizeType = SizeType.Absolute : .Width = 159
                If c = 8 Then .SizeType = SizeType.Absolute : .Width = 1
                If c = 9 Then .SizeType = SizeType.Absolute : .Width = 1
                If c = 10 Then .SizeType = SizeType.Absolute : .Width = 1
                If c = 11 Then .SizeType = SizeType.Absolute : .Width = LblLang8Width
                If c = 12 Then .SizeType = SizeType.Percent : .Width = 50
                If c = 13 Then .SizeType = SizeType.Absolute : .Width = 355
                If c = 14 Then .SizeType = SizeType.Absolute : .Width = 25
                If c = 15 Then .SizeType = SizeType.Absolute : .Width = 70
            End With
        Next
        BtnSaveDragPic.Visible = False : BtnSaveDragPicCancel.Visible = False
        ' The map action panel is shown and BtnShow is hidden, because editing is off in these
        ' views.
        PnlMapAction.Visible = True
        BtnShow.Visible = False
    End Sub


End Class
