' Builds and drives the events grid on the top form and the controls around it. The 13 grid
' columns are laid out with widths scaled to the events panel, and the panel is sized and placed
' under the message label. The mode buttons store the event kind in ShowEventsBy and call
' ShowEvents. A row click turns the row into a family id and a loader caption, then calls
' loadFamily. Header clicks sort through hidden key columns, and the grid can be copied to a new
' Excel sheet. The rest handles back navigation, the enlarged video panel and stepping the shown
' month; they share form-level state such as aLang, SetSize, LoadOrRefresh and loadedFamId.
Imports System.ComponentModel
Imports Excel = Microsoft.Office.Interop.Excel


Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out the grid columns by hand for the current language and mode. Visible widths are
    ''' units of a 700-wide design scaled to the panel's width. For example, a 1050-pixel panel
    ''' makes column 2 1050 / 700 * 110 = 165 pixels, and the visible units add up to 610 of the
    ''' 700.
    ''' </summary>
    Private Sub ShowDtgColumnSet()
        Dim Width As Integer = PnlEvents.Width
        Dim WidthP As Integer = 700
        With dtg
            .AutoGenerateColumns = False
            ' With AutoGenerateColumns off, setting the count creates 13 unbound columns, and each
            ' one binds to its source field only through the DataPropertyName set below.
            .ColumnCount = 13

            With .ColumnHeadersDefaultCellStyle
                .BackColor = Color.Navy
                .ForeColor = Color.White
                .Font = New Font("Tahoma", 10, FontStyle.Bold)
            End With

            ' The hidden column 0 carries the id that dtg_CellClick reads from Cells(0). It is
            ' used as a user id for birth and death rows and as a family id for the others.
            .Columns(0).Name = "Id"
            .Columns(0).HeaderText = "Id"
            .Columns(0).DataPropertyName = "UserId"
            .Columns(0).Width = .Columns(0).MinimumWidth
            .Columns(0).Visible = False

            .Columns(1).Name = "EventId"
            .Columns(1).HeaderText = "Event Id"
            .Columns(1).DataPropertyName = "EventId"
            .Columns(1).Width = .Columns(1).MinimumWidth
            .Columns(1).Visible = False

            .Columns(2).Name = "EventType"
            ' Header texts are set only for "Heb" or "Eng"; any other aLang value leaves the
            ' header as it was.
            If aLang = "Heb" Then
                .Columns(2).HeaderText = "אירוע"
            End If
            If aLang = "Eng" Then
                .Columns(2).HeaderText = "Event"
            End If
            .Columns(2).DataPropertyName = "EventType"
            ' Width / WidthP is a Double, so the product is rounded when stored in the Integer
            ' Width property.
            .Columns(2).Width = Width / WidthP * 110
            .Columns(2).Visible = True


            .Columns(3).Name = "UserName"
            If aLang = "Heb" Then
                .Columns(3).HeaderText = "שם"
            End If
            If aLang = "Eng" Then
                .Columns(3).HeaderText = "Name"
            End If
            .Columns(3).DataPropertyName = "UserName"
            .Columns(3).Width = Width / WidthP * 60

            .Columns(3).Visible = True

            .Columns(4).Name = "UserFam"
            If aLang = "Heb" Then
                .Columns(4).HeaderText = "שם"
            End If
            If aLang = "Eng" Then
                .Columns(4).HeaderText = "Name"
            End If
            .Columns(4).DataPropertyName = "UserFam"
            .Columns(4).Width = Width / WidthP * 80
            .Columns(4).Visible = True

            .Columns(5).Name = "UserMin"
            If aLang = "Heb" Then
                .Columns(5).HeaderText = "מין"
            End If
            If aLang = "Eng" Then
                .Columns(5).HeaderText = "Gender"
            End If
            .Columns(5).DataPropertyName = "UserMin"
            .Columns(5).Width = Width / WidthP * 40
            .Columns(5).Visible = True

            .Columns(6).Name = "UserParents"
            If aLang = "Heb" Then
                .Columns(6).HeaderText = "שם"
            End If
            If aLang = "Eng" Then
                .Columns(6).HeaderText = "Name"
            End If

            .Columns(6).DataPropertyName = "UserParents"
            .Columns(6).Width = Width / WidthP * 110
            .Columns(6).Visible = True

            .Columns(7).Name = "UserDate"
            ' In the two birthday modes column 7 is headed as a birth date; in every other mode
            ' ("EngEnd", "HebEnd") it is headed as a date of death.
            If ShowEventsBy = "EngEvents" Or ShowEventsBy = "HebEvents" Then
                If aLang = "Heb" Then
                    .Columns(7).HeaderText = "ת. לידה"
                End If
                If aLang = "Eng" Then
                    .Columns(7).HeaderText = "Birth D"
                End If
            Else
                If aLang = "Heb" Then
                    .Columns(7).HeaderText = "ת. פטירה"
                End If
                If aLang = "Eng" Then
                    .Columns(7).HeaderText = "End D"
                End If
            End If
            .Columns(7).DataPropertyName = "UserDate"
            .Columns(7).Width = Width / WidthP * 110
            .Columns(7).Visible = True

            .Columns(8).Name = "In"
            If aLang = "Heb" Then
                .Columns(8).HeaderText = "בעוד"
            End If
            If aLang = "Eng" Then
                .Columns(8).HeaderText = "In a"
            End If

            .Columns(8).DataPropertyName = "In"
            .Columns(8).Width = Width / WidthP * 50
            .Columns(8).Visible = True

            .Columns(9).Name = "Years"
            If aLang = "Heb" Then
                .Columns(9).HeaderText = "שנים"
            End If
            If aLang = "Eng" Then
                .Columns(9).HeaderText = "Years"
            End If
            .Columns(9).DataPropertyName = "Years"
            .Columns(9).Width = Width / WidthP * 50
            .Columns(9).Visible = True

            ' Columns 10 to 12 stay hidden and hold sort keys for the displayed columns 7, 8 and
            ' 9. dtg_ColumnHeaderMouseClick sorts on these keys so dates and counts order by value
            ' rather than as text.
            .Columns(10).Name = "UserDateNum"
            .Columns(10).HeaderText = "UserDateNum"
            .Columns(10).DataPropertyName = "UserDateNum"
            .Columns(10).Width = .Columns(10).MinimumWidth
            .Columns(10).Visible = False

            .Columns(11).Name = "InX"
            .Columns(11).HeaderText = "InX"
            .Columns(11).DataPropertyName = "InX"
            .Columns(11).Width = .Columns(11).MinimumWidth
            .Columns(11).Visible = False

            .Columns(12).Name = "YearsX"
            .Columns(12).HeaderText = "YearsX"
            .Columns(12).DataPropertyName = "YearsX"
            .Columns(12).Width = .Columns(12).MinimumWidth
            .Columns(12).Visible = False

            If ShowEventsBy = "EngEvents" Then
            End If

        End With


    End Sub
    ''' <summary>
    ''' Makes the events panel two thirds of the form's width and height and sets its left edge from
    ''' lblMessage. For example, a 1200-wide form gives an 800-wide panel and a padded width of 860.
    ''' With a 1000-wide label at left 100, the panel's left becomes 100 + (1000 - 860) / 2 = 170.
    ''' </summary>
    Private Sub ShowEventPanel()


        With PnlEvents
            .Width = Me.Width / 3 * 2
            .Height = Me.Height / 3 * 2
            Dim msgLblWidth As Integer = lblMessage.Width
            Dim PnlEventsWidth As Integer = PnlEvents.Width * 1.075
            .Left = lblMessage.Left + (msgLblWidth - PnlEventsWidth) / 2
            .Top = 0
            .Visible = True
        End With
        ' The inner table fills the panel with a 5-pixel margin on every side, so it must be sized
        ' after the panel's new size is set.
        With TlpEvents
            .Width = PnlEvents.Width - 10
            .Height = PnlEvents.Height - 10
            .Top = 5
            .Left = 5
        End With

    End Sub


    ''' <summary>
    ''' Each mode handler stores one of the strings "HebEvents", "EngEvents", "EngEnd" or "HebEnd"
    ''' in ShowEventsBy before calling ShowEvents. ShowDtgColumnSet also tests the same value to
    ''' pick column 7's header.
    ''' </summary>
    Private Sub btnHebEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        ShowEventsBy = "HebEvents"
        ShowEvents()

    End Sub

    Private Sub BtnMemoryEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowEventsBy = "EngEnd"
        ShowEvents()

    End Sub


    Private Sub btnEngEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowEventsBy = "EngEvents"
        ShowEvents()

    End Sub

    Private Sub PnlEvents_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlEvents.MouseLeave
        ' The pointer entering the panel's own table leaves the panel too; it hides once the pointer is out.
        If Not PnlEvents.ClientRectangle.Contains(PnlEvents.PointToClient(Cursor.Position)) Then PnlEvents.Visible = False

    End Sub
    Private Sub PnlEvents_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlEvents.MouseMove

    End Sub
    Private Sub TlpEvents_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TlpEvents.MouseLeave


    End Sub
    Private Sub TlpEvents_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpEvents.Paint

    End Sub
    Private Sub ChkOnClickGotoFamily_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sets the view combo's text in the current language and SetSize to "Full", then calls
    ''' RefreshViewSize. dtg_CellClick calls this first when the full view is already selected.
    ''' </summary>
    Public Sub LoadFamilyInFull()
        If aLang = "Heb" Then
            cmbView.Text = "מלא"
        End If
        If aLang = "Eng" Then
            cmbView.Text = "Full"
        End If
        SetSize = "Full"
        RefreshViewSize()

    End Sub
    Private Sub dtg_CellBorderStyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtg.CellBorderStyleChanged


    End Sub
    ''' <summary>
    ''' Loads the family behind a clicked row, but only while ChkOnClickGotoFamily is checked.
    ''' Header clicks arrive with RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub dtg_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellClick


        If ChkOnClickGotoFamily.Checked = True And e.RowIndex >= 0 Then
            ' LoadOrRefresh is set to "Load" before loadFamily runs, the same way the back button
            ' does it.
            LoadOrRefresh = "Load"
            If SetSize = "Full" Then
                LoadFamilyInFull()
            End If

            ' Birthday and death-day rows are matched by their event text in either language. For
            ' these rows Cells(0) is a user id, so the family is looked up through GetFamIdofUser
            ' and loadFamilyInfo.
            If dtg.Rows(e.RowIndex).Cells(2).Value = "Birth Day" Or _
            dtg.Rows(e.RowIndex).Cells(2).Value = "Birth Date" Or _
            dtg.Rows(e.RowIndex).Cells(2).Value = "יום הולדת" Or _
            dtg.Rows(e.RowIndex).Cells(2).Value = "תאריך הולדת" Or _
            dtg.Rows(e.RowIndex).Cells(2).Value = "תאריך פטירה" Or _
            dtg.Rows(e.RowIndex).Cells(2).Value = "End Day" Then
                m_StrUserId = dtg.Rows(e.RowIndex).Cells(0).Value

                GetFamIdofUser()
                loadFamilyInfo()

                ' The default caption joins the father's name, m_strLang, the mother's name and
                ' the family name. A single-parent setting of "Father" or "Mother" then replaces
                ' it with that one name plus the family name.
                ShowLoaderString = m_StrAbaName & m_strLang & m_StrImaName & " " & m_StrFamName
                If m_StrParentOneSet = "Father" Then
                    ShowLoaderString = m_StrAbaName & " " & m_StrFamName
                End If
                If m_StrParentOneSet = "Mother" Then
                    ShowLoaderString = m_StrImaName & " " & m_StrFamName
                End If
                ' The family id found for the user becomes the id that loadFamily loads.
                loadedFamId = m_StrFamId
                loadFamily()
            Else

                Dim EventOfEvent As String = dtg.Rows(e.RowIndex).Cells(2).Value 'EventOfEvent is the event type
                If aLang = "Heb" Then
                    ' For other event rows the caption comes from the row itself. Cells 3 and 4
                    ' are joined by the Hebrew conjunction prefix or by " and ", followed by cell
                    ' 6.
                    ShowLoaderString = _
                    dtg.Rows(e.RowIndex).Cells(3).Value & " ו" & _
                    dtg.Rows(e.RowIndex).Cells(4).Value & " " & _
                    dtg.Rows(e.RowIndex).Cells(6).Value
                End If
                If aLang = "Eng" Then
                    ShowLoaderString = _
                    dtg.Rows(e.RowIndex).Cells(3).Value & " and " & _
                    dtg.Rows(e.RowIndex).Cells(4).Value & " " & _
                    dtg.Rows(e.RowIndex).Cells(6).Value
                End If
                ' These checks run after the language ones, so a single-parent setting always wins
                ' and keeps only cell 3 or cell 4 before cell 6.
                If m_StrParentOneSet = "Father" Then
                    ShowLoaderString = _
                    dtg.Rows(e.RowIndex).Cells(3).Value & " " & _
                    dtg.Rows(e.RowIndex).Cells(6).Value
                End If
                If m_StrParentOneSet = "Mother" Then
                    ShowLoaderString = _
                    dtg.Rows(e.RowIndex).Cells(4).Value & " " & _
                    dtg.Rows(e.RowIndex).Cells(6).Value
                End If
                ' Here Cells(0) is taken directly as the family id, with no user lookup.
                loadedFamId = dtg.Rows(e.RowIndex).Cells(0).Value
                loadFamily()


            End If
        End If

    End Sub

    Private Sub dtg_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellContentClick
    End Sub

    ''' <summary>
    ''' Copies the grid into a new Excel workbook and then shows Excel to the user. The Excel
    ''' instance is left open for the user afterwards.
    ''' </summary>
    Private Sub BtnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Creat an Excel application instance
        Dim myExcel As New Excel.Application
        'Creat and Excel workbook instance
        Dim myWorkBook As Excel.Workbook = myExcel.Workbooks.Add
        'Creat an Excel worksheet instance and assign a ws from sheets collection  
        Dim myWorkSheet As Excel.Worksheet
        Try
            ' A new workbook's first sheet is named according to Office's language. The English
            ' name is tried first, and if the lookup throws, the Hebrew default name is used.
            myWorkSheet = CType(myWorkBook.Sheets("sheet1"), Excel.Worksheet)

        Catch ex As Exception
            myWorkSheet = CType(myWorkBook.Sheets("גיליון1"), Excel.Worksheet)

        End Try
        ' Rows stop one short of RowCount. Columns run from 0 to ColumnCount - 4, which with 13
        ' columns is 0 to 9, so the hidden key columns 10 to 12 are never exported.
        For i As Integer = 0 To dtg.RowCount - 2
            For j As Integer = 0 To dtg.ColumnCount - 4

                If j = 0 Then
                    ' Sheet column A is headed with a Hebrew numbering label instead of the hidden
                    ' Id column's header. Row 1 holds the headers and is rewritten on each pass of
                    ' the outer loop.
                    myWorkSheet.Cells(1, j + 1) = "מספור"
                Else
                    myWorkSheet.Cells(1, j + 1) = dtg.Columns(j).HeaderText.ToString

                End If
                myWorkSheet.Cells(1, j + 1).Font.Bold = True

                If j = 0 Then
                    ' Grid row i goes to sheet row i + 2 below the header. Column A gets a running
                    ' number, so grid row 0 becomes sheet row 2 numbered 1.
                    myWorkSheet.Cells(i + 2, 1) = i + 1

                Else
                    ' The dtg(j, i) indexer takes the column first and then the row.
                    myWorkSheet.Cells(i + 2, j + 1) = dtg(j, i).Value.ToString

                End If
            Next
        Next

        myExcel.Visible = True
    End Sub

    Private Sub BtnEventPrevios_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub BtnEventNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Every header click flips the shared SortDirect and SortDirection, whichever column was
    ''' clicked. The first click after SortDirect holds anything other than "Des" sorts descending.
    ''' </summary>
    Private Sub dtg_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dtg.ColumnHeaderMouseClick


        Dim newColumn As DataGridViewColumn = dtg.Columns(e.ColumnIndex)
        Dim ColumnName As String

        ColumnName = dtg.Columns(e.ColumnIndex).Name
        If SortDirect = "Des" Then


            SortDirect = "Asc"
            SortDirection = ListSortDirection.Ascending
        Else
            SortDirect = "Des"
            SortDirection = ListSortDirection.Descending


        End If

        ' Headers 7, 8 and 9 are sorted through their hidden key columns, and the sort glyph is
        ' set on those hidden columns. Clicks on any other header only flip the direction.
        If newColumn.Index = 7 Then
            With dtg
                .Sort(.Columns("UserDateNum"), SortDirection)
                .Columns("UserDateNum").HeaderCell.SortGlyphDirection = SortDirection
            End With

        End If

        If newColumn.Index = 8 Then
            With dtg
                .Sort(.Columns("Inx"), SortDirection)
                .Columns("Inx").HeaderCell.SortGlyphDirection = SortDirection
            End With

        End If

        If newColumn.Index = 9 Then
            With dtg
                .Sort(.Columns("YearsX"), SortDirection)
                .Columns("YearsX").HeaderCell.SortGlyphDirection = SortDirection
            End With
        End If


    End Sub
    Private Sub BtnMemoryEngEvents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Each CheckedChanged handler sets the same mode strings as the button handlers and then calls
    ''' ShowEvents.
    ''' </summary>
    Private Sub btnMemoryEngEvents_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowEventsBy = "EngEnd"
        ShowEvents()
    End Sub
    Private Sub btnMemeoryHebEvents_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ShowEventsBy = "HebEnd"
        ShowEvents()
    End Sub
    Private Sub btnEngEvents_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowEventsBy = "EngEvents"
        ShowEvents()

    End Sub
    Private Sub btnHebEvents_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowEventsBy = "HebEvents"
        ShowEvents()
    End Sub

    Private Sub btnMemoryEngEvents_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowEventsBy = "EngEnd"
        ShowEvents()
    End Sub

    Private Sub PnlEvents_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlEvents.Paint

    End Sub

    Private Sub lblDeployUser_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDeployUser.Click

    End Sub


    ''' <summary>
    ''' Steps back to the family stored one slot below loadedFamIdCacheNum. That slot must exist, so
    ''' loadedFamIdCacheNum has to be at least 1 when this runs.
    ''' </summary>
    Private Sub BtnFamMoveMinus_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFamMoveMinus.Click
        ' The message timer is stopped and the events panel is hidden before the previous family
        ' is loaded.
        tmrMessageStop()
        loadLoaded = "Minus"

        LoadOrRefresh = "Load"
        PnlEvents.Visible = False
        loadedFamId = loadedFamIdCache(loadedFamIdCacheNum - 1)
        loadFamily()

    End Sub
    ''' <summary>
    ''' Hovering the back button hides open panels through PnlHide.
    ''' </summary>
    Private Sub BtnFamMoveMinus_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFamMoveMinus.MouseEnter
        PnlHide()

    End Sub

    Private Sub BtnFamMoveMinus_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFamMoveMinus.MouseLeave

    End Sub

    ''' <summary>
    ''' Sets the back button's tooltip to the cached name at the same index the click handler loads.
    ''' loadLoadedKeep stops the tooltip from being set again on every mouse move until loadLoaded
    ''' returns to "Non".
    ''' </summary>
    Private Sub BtnFamMoveMinus_MouseMove1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnFamMoveMinus.MouseMove
        Dim loadLoadedX As String = loadLoaded
        If loadLoadedKeep = True And loadLoaded <> "Non" Then
            Exit Sub
        End If
        loadLoadedKeep = True
        loadLoaded = "Family"
        ToolTip1.SetToolTip(Me.BtnFamMoveMinus, loadedfamNameCache(loadedFamIdCacheNum - 1))

    End Sub

    Private Sub BtnFamMovePlus_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub BtnFamMovePlus_MouseMove1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub


    Private Sub TlpFamMove_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpFamMove.Paint

    End Sub


    Private Sub tmrMusic_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMusic.Tick

    End Sub

    Private Sub TrackBar1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PnlHide()

    End Sub

    Private Sub TrackBar1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub WindowsMediaPlayer1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AxWindowsMediaPlayer1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MediaAudio_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Closing the big video resets the player, then resumes MP3 playback in frmMp3.
    ''' </summary>
    Private Sub BtnVideoClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVideoClose.Click
        ResetVideo()
        frmMp3.Mp3Play()


    End Sub
    ''' <summary>
    ''' Disables the top bar's navigation controls while the enlarged video covers the form.
    ''' EnableTopPanel turns the same eight controls back on.
    ''' </summary>
    Private Sub DisableTopPanel()
        Me.BtnShowFamilyList.Enabled = False
        Me.BtnShowUsersList.Enabled = False
        Me.BtnFamMoveMinus.Enabled = False
        Me.lblMessage.Enabled = False
        Me.BtnNomi.Enabled = False
        Me.ImgNomi.Enabled = False
        Me.TabControl1.Enabled = False

        Me.BtnShow.Enabled = False

    End Sub
    Public Sub EnableTopPanel()
        Me.BtnShowFamilyList.Enabled = True
        Me.BtnShowUsersList.Enabled = True
        Me.BtnFamMoveMinus.Enabled = True
        Me.BtnNomi.Enabled = True
        Me.ImgNomi.Enabled = True
        Me.lblMessage.Enabled = True
        Me.TabControl1.Enabled = True
        Me.BtnShow.Enabled = True
    End Sub

    ''' <summary>
    ''' Enlarges the video by placing frmVideo inside PnlBigVid at the origin, sized to PnlSet.
    ''' </summary>
    Private Sub BtnVidBig_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVidBig.Click
        With PnlBigVid

            .Location = New Point(0, 0)
            .Size = New Size(PnlSet.Width, PnlSet.Height)

        End With
        frmVideo.TlpVid.RowStyles(1).Height = 5
        frmVideo.TlpVid.Dock = DockStyle.Fill
        ' A form must stop being top-level before it can be added to another control's Controls
        ' collection; otherwise Add throws.
        frmVideo.TopLevel = False

        PnlBigVid.Controls.Add(frmVideo)
        frmVideo.Show()

        PnlBigVid.Visible = True
        ' The path is built from the video folder and the current clip's file name.
        ' findIfFileExist reads findIfFileExistStr and reports through findIfFileExistBoolean.
        findIfFileExistStr = FBVidFolderLocation & "\" & v_StrVideoFileName(ivid)
        findIfFileExist()
        If findIfFileExistBoolean = True Then
            With frmVideo
                .AxWindowsMediaPlayer1.Dock = System.Windows.Forms.DockStyle.Fill
                .AxWindowsMediaPlayer1.stretchToFit = True
                .AxWindowsMediaPlayer1.URL = findIfFileExistStr
                ' Playback resumes at VidSec, and the clip's title is shown under the player.
                .AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = VidSec
                .lblVid.Text = v_StrVideoTitle(ivid)
            End With
        Else
            ' For a missing file, the message is written in the current language and also copied
            ' to msgStr.
            If aLang = "Heb" Then
                frmVideo.lblVid.Text = "קטע הוידאו לא נמצא"
            End If
            If aLang = "Eng" Then
                frmVideo.lblVid.Text = "Video Clip is Missing"
            End If
            msgStr = frmVideo.lblVid.Text

        End If

        frmVideo.Dock = DockStyle.Fill


        PnlHisAndVid.BorderStyle = BorderStyle.None
        ' The top bar is disabled while the big video is shown.
        Me.DisableTopPanel()

    End Sub


    Private Sub TlpVideoControl_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpVideoControl.Paint

    End Sub

    Private Sub PnlBigVid_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlBigVid.Paint

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAbout3.Click

    End Sub

    Private Sub lblVerNumberShow_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVerNumberShow.Click

    End Sub

    ''' <summary>
    ''' Moves the events view back one month. EventMonthPlus is decremented and EventMonthPlusStus
    ''' records the direction. The month is reloaded through loadEventsDifferentMonth, the date
    ''' labels are relabelled from DateMEvent and DateYEvent, and loadEvents then refills the grid.
    ''' </summary>
    Private Sub BtnEventPrevios_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEventPrevios.Click
        EventMonthPlus = EventMonthPlus - 1
        EventMonthPlusStus = "Minus"

        difColor()
        loadEventsDifferentMonth()
        ShowNextDates()

        loadEvents()
    End Sub
    Private Sub ShowNextDates()
        ' A Gregorian month spans parts of two Hebrew months, so both its first and last days are
        ' converted and the label shows the range. Dates are built day/month/year, or month/day/year
        ' where the system puts the month first, as DateGtoHFunction reads them; a February in a
        ' leap year gives a last day of 29.
        DateTextGandH = "01/" & DateMEvent & "/" & DateYEvent
        ' Only the format codes "s" and "sy" put the month first. Month 3 of 2023 gives
        ' "01/3/2023" by default, or "3/01/2023" with these codes.
        If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then DateTextGandH = DateMEvent & "/01/" & DateYEvent
        DateGtoHFunction()
        ' The first day's Hebrew month is saved here, because the second DateGtoHFunction call
        ' overwrites OnlyMonthHebDate.
        Dim HF As String = OnlyMonthHebDate
        ' DaysInMonth gives the month's last day, for example 31 for March 2023. That produces
        ' "31/3/2023", or "3/31/2023" with the month-first format.
        Dim JY As Integer = System.DateTime.DaysInMonth(DateYEvent, DateMEvent)
        Dim JHF As String
        DateTextGandH = JY & "/" & DateMEvent & "/" & DateYEvent
        If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then DateTextGandH = DateMEvent & "/" & JY & "/" & DateYEvent
        DateGtoHFunction()
        JHF = OnlyMonthHebDate
        LblCurrentHebDate.Text = HF & " - " & JHF
        ' The Gregorian label shows only month and year, such as "3/2023".
        LblCurrentEngDate.Text = DateMEvent & "/" & DateYEvent
    End Sub

    ''' <summary>
    ''' These CheckedChanged handlers are the ones wired with Handles to the four mode controls.
    ''' Each one sets ShowEventsBy and redraws through ShowEvents.
    ''' </summary>
    Private Sub btnEngEvents_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEngEvents.CheckedChanged
        ShowEventsBy = "EngEvents"
        ShowEvents()
    End Sub

    Private Sub btnHebEvents_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHebEvents.CheckedChanged
        ShowEventsBy = "HebEvents"
        ShowEvents()
    End Sub

    Private Sub btnMemoryEngEvents_CheckedChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemoryEngEvents.CheckedChanged
        ShowEventsBy = "EngEnd"
        ShowEvents()
    End Sub

    Private Sub btnMemoryHebEvents_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemoryHebEvents.CheckedChanged
        ShowEventsBy = "HebEnd"
        ShowEvents()
    End Sub
End Class
