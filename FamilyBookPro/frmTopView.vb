' Forms part of the main form's code. It switches the top layout panel into drag-picture save
' mode, turns the editing panels on or off, and changes the interface language. It opens the home
' page settings dialog and fills the events grid. ShowEvents picks one category row of the shared
' per-month event arrays by ShowEventsBy, copies each matching entry into shared User* fields and
' iEvent, and then calls addRow. addRow reads those same fields to label and key one grid row, so
' the fields must be set before each addRow call.
Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets fixed widths for the first sixteen columns of TplTop; any column beyond index 15 keeps
    ''' its current style. The fourteen absolute columns add up to 1062 pixels, and columns 6 and 12
    ''' are both Percent 50, so they split the leftover width equally. For example, a 1462-pixel
    ''' panel leaves roughly 200 pixels for each of them.
    ''' </summary>
    Private Sub TplTopDragPicStatus()
        For i As Integer = 0 To TplTop.ColumnCount - 1
            ' ColumnStyle is a class, so changing cs changes the style the panel actually uses,
            ' with no need to assign it back.
            Dim cs As ColumnStyle = TplTop.ColumnStyles(i)


            If i = 0 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 107
            End If

            If i = 1 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 1
            End If

            If i = 2 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 107
            End If
            If i = 3 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 30
            End If

            If i = 4 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 45
            End If
            If i = 5 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 1
            End If

            If i = 6 Then
                cs.SizeType = SizeType.Percent
                cs.Width = 50
            End If
            If i = 7 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 159
            End If
            If i = 8 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 1
            End If

            If i = 9 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 120

            End If
            If i = 10 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 40
            End If
            If i = 11 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 1
            End If

            If i = 12 Then
                cs.SizeType = SizeType.Percent
                cs.Width = 50
            End If
            If i = 13 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 355
            End If
            If i = 14 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 25
            End If

            If i = 15 Then
                cs.SizeType = SizeType.Absolute
                cs.Width = 70
            End If

        Next
        ' Swaps the toolbar into save mode by showing the save and cancel buttons for the dragged
        ' picture and hiding the map action panel and the show button.
        BtnSaveDragPic.Visible = True
        BtnSaveDragPicCancel.Visible = True
        PnlMapAction.Visible = False
        BtnShow.Visible = False
    End Sub

    ''' <summary>
    ''' Disabling a container also disables every control inside it, so these four panels lock all
    ''' editing until enableEditTlps turns them back on.
    ''' </summary>
    Private Sub DisableEditTlps()
        TlpEdit.Enabled = False
        TlpAction.Enabled = False
        TlpSettings.Enabled = False
        TlpManage.Enabled = False
    End Sub

    Private Sub enableEditTlps()
        TlpEdit.Enabled = True
        TlpAction.Enabled = True
        TlpSettings.Enabled = True
        TlpManage.Enabled = True
    End Sub

    Private Sub lblFamilyCache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFamilyCache.Click
        'do not erase

    End Sub


    ''' <summary>
    ''' Maps the combo text onto the shared aLang and aLangRtl pair. "Eng-RTL" keeps only its first
    ''' three characters, "Eng", with aLangRtl True, and later checks test that pair. Any other text
    ''' leaves both values as they were.
    ''' </summary>
    Private Sub CmbSetLang_SelectedIndexChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSetLang.SelectedIndexChanged
        tmrMessageStop()
        If CmbSetLang.Text = "Eng-RTL" Then
            aLang = Mid(CmbSetLang.Text, 1, 3)
            aLangRtl = True
        End If
        If CmbSetLang.Text = "Eng" Then
            aLang = CmbSetLang.Text
            aLangRtl = False
        End If
        If CmbSetLang.Text = "Heb" Then
            aLang = CmbSetLang.Text
            aLangRtl = True
        End If
        ' The focus marker is set before the wait loader appears, so code that reads
        ' FormFocusLoader sees the wait state while the language is reapplied.
        FormFocusLoader = "ShowWait"
        If aLang = "Heb" Then
            loaderShow.lblMessageOnly.Text = "מרענן לשפה עברית"
            loaderShow.lblMessageOnlyTop.Text = "נא המתן ..."
        End If
        ' Tests the combo text rather than aLang, so both English choices, including the
        ' right-to-left one, get the English wait message.
        If CmbSetLang.Text = "Eng" Or CmbSetLang.Text = "Eng-RTL" Then
            loaderShow.lblMessageOnly.Text = "Changing to English"
            loaderShow.lblMessageOnlyTop.Text = "Please Wait ..."
        End If
        PnlHide()
        loaderShow.Show()
        ' These run after aLang and aLangRtl are set, so the form text, tooltips and view combo
        ' are rebuilt in the new language.
        SetFormLang()
        LoadToolTip()

        cmbViewSet()


        ' DoEvents lets pending paint messages run so the relabeled form is drawn before it is
        ' brought to the front and focused.
        System.Windows.Forms.Application.DoEvents()
        Me.Show()
        Me.BringToFront()
        Me.Focus()
        System.Windows.Forms.Application.DoEvents()
        loader.Close()
        loader.Dispose()
    End Sub

    Private Sub TabView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabView.Click
    End Sub

    Private Sub BtnEditHomePage_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditHomePage.Click
        ' Only the license states "yeEdit" and "full" may open the settings. Every other value,
        ' including an empty one, shows the no-license message and stops.
        If licenseStatus = "yeEdit" Or licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If

        PnlHide()
        frmHomePageSettingsShow()

    End Sub

    ''' <summary>
    ''' Sets the dialog's direction each time before showing it: right-to-left for Hebrew or for
    ''' English with aLangRtl set. ShowDialog is modal, so this call returns only after the user
    ''' closes the dialog.
    ''' </summary>
    Private Sub frmHomePageSettingsShow()
        tmrMessageStop()
        With frmHomePageSettings
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No
            End If
            .ShowDialog()
        End With
    End Sub

    Private Sub TlpVid_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub PicHomePage_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicHomePage.Click

    End Sub

    Private Sub PicUserPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TlpUserPic_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpUserPic.Paint

    End Sub

    Private Sub PicBig_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicBig.Click

    End Sub

    Private Sub TlpPicBig_Paint_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpPicBig.Paint
    End Sub

    ''' <summary>
    ''' Together with the MouseMove handler below, shows a hand cursor while the pointer is over the
    ''' button and restores the arrow when it leaves.
    ''' </summary>
    Private Sub BtnEditHomePage_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditHomePage.MouseLeave
        Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnEditHomePage_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnEditHomePage.MouseMove
        Cursor = Cursors.Hand
    End Sub

    Private Sub BackgroundWorker1_DoWork_1(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

    End Sub

    Private Sub lblMessage_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMessage.MouseDown

    End Sub

    ''' <summary>
    ''' Opens the events panel on hover, but only in the Full or Big size, outside Edit status, when
    ''' the password form does not have focus, and when drag-picture save mode is off. PnlEventShow
    ''' makes the grid get built only on the first qualifying hover until something else clears the
    ''' flag.
    ''' </summary>
    Private Sub lblMessage_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMessage.MouseEnter
        If Not SetSize = "Full" And Not SetSize = "Big" Then Exit Sub
        If Status = "Edit" Then Exit Sub
        If FormFocus = "Password" Then Exit Sub
        If BtnSaveDragPicVis = True Then Exit Sub
        If PnlEventShow = False Then
            ShowEventPanel()
            ShowEvents()
            System.Windows.Forms.Application.DoEvents()
            ' ShowHebDates is compared as the text "False", so any other value, including an empty
            ' one, shows the Hebrew-date buttons and labels.
            If ShowHebDates = "False" Then
                btnHebEvents.Visible = False
                btnMemoryHebEvents.Visible = False
                LblCurrentHebDate.Visible = False
                lblTodayHeb.Visible = False
                LblCurrentHebDateReal.Visible = False
                lblTodayHebReal.Visible = False
            Else
                btnHebEvents.Visible = True
                btnMemoryHebEvents.Visible = True
                LblCurrentHebDate.Visible = True
                LblCurrentHebDateReal.Visible = True
                lblTodayHebReal.Visible = True
            End If
            PnlEventShow = True
        End If
        ' Runs on every qualifying hover, even when the grid is already built, so the events panel
        ' always replaces the cache panel.
        PnlEvents.Visible = True
        PnlCache.Visible = False
    End Sub

    Private Sub lblMessage_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMessage.MouseLeave
    End Sub

    ''' <summary>
    ''' Any pointer movement over the message label hides the apps panel.
    ''' </summary>
    Private Sub lblMessage_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMessage.MouseMove
        PnlMyFamilyApps.Visible = False
    End Sub

    Private Sub ShowCurrentDates()
        LblCurrentHebDateReal.Text = CurrentHebDate
        LblCurrentEngDateReal.Text = CurrentEngDate
    End Sub
    ''' <summary>
    ''' Rebuilds the events grid for the category in ShowEventsBy. Category rows in the shared
    ''' arrays are 1 for English events, 2 for Hebrew events, 3 for English end dates and 4 for
    ''' Hebrew end dates. Each loop runs from 0 through UserDateMonthEventMax for that row,
    ''' inclusive.
    ''' </summary>
    Private Sub ShowEvents()
        dtg.Rows.Clear()
        ShowDtgColumnSet()
        ' If aLang is neither "Heb" nor "Eng", str stays empty and the title parts are joined with
        ' no connecting word.
        Dim str As String = ""
        If aLang = "Heb" Then str = " לפי "
        If aLang = "Eng" Then str = " By "

        If ShowEventsBy = "EngEvents" Then LblEventChoose.Text = lblEventTitleEvents.Text & str & btnEngEvents.Text
        If ShowEventsBy = "HebEvents" Then LblEventChoose.Text = lblEventTitleEvents.Text & str & btnHebEvents.Text

        If ShowEventsBy = "EngEnd" Then LblEventChoose.Text = lblEventTitleMemory.Text & str & btnMemoryEngEvents.Text
        If ShowEventsBy = "HebEnd" Then LblEventChoose.Text = lblEventTitleMemory.Text & str & btnMemoryHebEvents.Text
        ' Clears the shared fields before filling them, so values from an earlier call do not
        ' carry into the first row.
        EventChange = False
        EventType = ""
        UserId = Nothing
        UserName = ""
        UserFam = ""
        UserMin = ""
        UserParents = ""
        UserDate = ""
        UserDateNum = ""
        UserDateDaysIn = Nothing
        UserDateYearsNum = Nothing
        '---by Events
        If ShowEventsBy = "EngEvents" Then
            For i As Integer = 0 To UserDateMonthEventMax(1)
                If UserDateMonthEventType(1, i) = "EngBirth" Then
                    iEvent = i
                    ' Parents are shown as mother then father. The Hebrew form puts the
                    ' conjunction letter straight before the father's name.
                    If aLang = "Heb" Then UserParents = UserDateMonthMother(1, i) & " ו" & UserDateMonthFather(1, i)
                    If aLang = "Eng" Then UserParents = UserDateMonthMother(1, i) & " and " & UserDateMonthFather(1, i)
                    UserId = UserDateMonthId(1, i)
                    UserName = UserDateMonthUName(1, i)
                    UserFam = UserDateMonthFName(1, i)
                    UserMin = UserDateMonthMin(1, i)
                    UserDate = UserDateMonthDate(1, i)
                    UserDateNum = UserDateMonthDateNumber(1, i)
                    UserDateDaysIn = UserDateMonthDateInDays(1, i)
                    UserDateYearsNum = UserDateMonthDateNumYears(1, i)
                    addRow()
                End If
            Next
        End If
        If ShowEventsBy = "HebEvents" Then
            For i As Integer = 0 To UserDateMonthEventMax(2)
                If UserDateMonthEventType(2, i) = "HebBirth" Then
                    iEvent = i
                    If aLang = "Heb" Then UserParents = UserDateMonthMother(2, i) & " ו" & UserDateMonthFather(2, i)
                    If aLang = "Eng" Then UserParents = UserDateMonthMother(2, i) & " and " & UserDateMonthFather(2, i)
                    UserId = UserDateMonthId(2, i)
                    UserName = UserDateMonthUName(2, i)
                    UserFam = UserDateMonthFName(2, i)
                    UserMin = UserDateMonthMin(2, i)
                    UserDate = UserDateMonthDate(2, i)
                    UserDateNum = UserDateMonthDateNumber(2, i)
                    UserDateDaysIn = UserDateMonthDateInDays(2, i)
                    UserDateYearsNum = UserDateMonthDateNumYears(2, i)
                    addRow()
                End If
            Next
        End If

        ' Weddings are added in a second pass after births, so rows are added to the grid with all
        ' births first and then all weddings of the same calendar.
        If ShowEventsBy = "EngEvents" Then
            For i As Integer = 0 To UserDateMonthEventMax(1)
                ' For wedding entries, the mother and father fields go into the name and family
                ' columns, the family-name field goes into the parents column, and the min column
                ' is blank.
                If UserDateMonthEventType(1, i) = "EngWed" Then
                    iEvent = i
                    UserId = UserDateMonthId(1, i)
                    UserName = UserDateMonthMother(1, i)
                    UserFam = UserDateMonthFather(1, i)
                    UserMin = ""
                    UserParents = UserDateMonthFName(1, i)
                    UserDate = UserDateMonthDate(1, i)
                    UserDateNum = UserDateMonthDateNumber(1, i)
                    UserDateDaysIn = UserDateMonthDateInDays(1, i)
                    UserDateYearsNum = UserDateMonthDateNumYears(1, i)
                    addRow()

                End If
            Next
        End If
        If ShowEventsBy = "HebEvents" Then
            For i As Integer = 0 To UserDateMonthEventMax(2)
                If UserDateMonthEventType(2, i) = "HebWed" Then
                    iEvent = i
                    UserId = UserDateMonthId(2, i)
                    UserName = UserDateMonthMother(2, i)
                    UserFam = UserDateMonthFather(2, i)
                    UserMin = ""
                    UserParents = UserDateMonthFName(2, i)
                    UserDate = UserDateMonthDate(2, i)
                    UserDateNum = UserDateMonthDateNumber(2, i)
                    UserDateDaysIn = UserDateMonthDateInDays(2, i)
                    UserDateYearsNum = UserDateMonthDateNumYears(2, i)
                    addRow()
                End If
            Next
        End If

        ' End dates use rows 3 and 4 and the same field layout as births.
        If ShowEventsBy = "EngEnd" Then
            For i As Integer = 0 To UserDateMonthEventMax(3)
                If UserDateMonthEventType(3, i) = "EngEnd" Then
                    iEvent = i
                    If aLang = "Heb" Then UserParents = UserDateMonthMother(3, i) & " ו" & UserDateMonthFather(3, i)
                    If aLang = "Eng" Then UserParents = UserDateMonthMother(3, i) & " and " & UserDateMonthFather(3, i)
                    UserId = UserDateMonthId(3, i)
                    UserName = UserDateMonthUName(3, i)
                    UserFam = UserDateMonthFName(3, i)
                    UserMin = UserDateMonthMin(3, i)
                    UserDate = UserDateMonthDate(3, i)
                    UserDateNum = UserDateMonthDateNumber(3, i)
                    UserDateDaysIn = UserDateMonthDateInDays(3, i)
                    UserDateYearsNum = UserDateMonthDateNumYears(3, i)
                    addRow()
                End If
            Next
        End If
        If ShowEventsBy = "HebEnd" Then
            For i As Integer = 0 To UserDateMonthEventMax(4)
                If UserDateMonthEventType(4, i) = "HebEnd" Then
                    iEvent = i
                    If aLang = "Heb" Then UserParents = UserDateMonthMother(4, i) & " ו" & UserDateMonthFather(4, i)
                    If aLang = "Eng" Then UserParents = UserDateMonthMother(4, i) & " and " & UserDateMonthFather(4, i)
                    UserId = UserDateMonthId(4, i)
                    UserName = UserDateMonthUName(4, i)
                    UserFam = UserDateMonthFName(4, i)
                    UserMin = UserDateMonthMin(4, i)
                    UserDate = UserDateMonthDate(4, i)
                    UserDateNum = UserDateMonthDateNumber(4, i)
                    UserDateDaysIn = UserDateMonthDateInDays(4, i)
                    UserDateYearsNum = UserDateMonthDateNumYears(4, i)
                    addRow()
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Builds one grid row from the shared fields that ShowEvents has just set, together with
    ''' iEvent and ShowEventsBy. The final row array must match the grid's column order.
    ''' </summary>
    Private Sub addRow()

        ' Checks index iEvent only in the category row that matches ShowEventsBy, which is the row
        ' the caller used.
        Dim r As Integer = Array.IndexOf(New String() {"", "EngEvents", "HebEvents", "EngEnd", "HebEnd"}, ShowEventsBy)
        ' IndexOf maps ShowEventsBy to its category row. For example, "EngEnd" gives 3, so this
        ' loop runs once with j = 3.
        For j As Integer = r To r
            If ShowEventsBy = "HebEvents" Or ShowEventsBy = "EngEvents" Then
                ' A "True" flag for the current entry selects the anniversary-day labels;
                ' otherwise the plain date labels are used. Wedding and birth types each get their
                ' own text.
                If UserDateMonthDateToday(j, iEvent) = "True" Then
                    If UserDateMonthEventType(j, iEvent) = "EngWed" Or UserDateMonthEventType(j, iEvent) = "HebWed" Then
                        If aLang = "Heb" Then EventType = "יום נישואים"
                        If aLang = "Eng" Then EventType = "Wedding Day"
                    End If
                    If UserDateMonthEventType(j, iEvent) = "EngBirth" Or UserDateMonthEventType(j, iEvent) = "HebBirth" Then
                        If aLang = "Heb" Then EventType = "יום הולדת"
                        If aLang = "Eng" Then EventType = "Birth Day"
                    End If
                Else
                    If UserDateMonthEventType(j, iEvent) = "EngWed" Or UserDateMonthEventType(j, iEvent) = "HebWed" Then
                        If aLang = "Heb" Then EventType = "תאריך נישואים"
                        If aLang = "Eng" Then EventType = "Wedding Date"
                    End If
                    If UserDateMonthEventType(j, iEvent) = "EngBirth" Or UserDateMonthEventType(j, iEvent) = "HebBirth" Then
                        If aLang = "Heb" Then EventType = "תאריך הולדת"
                        If aLang = "Eng" Then EventType = "Birth Date"
                    End If
                End If


            End If
            ' End-date categories get a single label in each language, whether or not the date
            ' falls today.
            If ShowEventsBy = "HebEnd" Or ShowEventsBy = "EngEnd" Then
                If (UserDateMonthEventType(j, iEvent) = "EngEnd" Or UserDateMonthEventType(j, iEvent) = "HebEnd") Then
                    If aLang = "Heb" Then EventType = "תאריך פטירה"
                    If aLang = "Eng" Then EventType = "End Day"
                End If
            End If
        Next

        Dim UserDateDaysInStr As String
        ' Builds a text sort key from the day offset. A value of 0 or more becomes "1" plus four
        ' digits, so 5 gives "10005". A negative value becomes "0" plus 30 minus its size, so -3
        ' gives "00027". Sorted as text, past entries therefore come before upcoming ones. Below
        ' -30, the key gets a minus sign inside it: -35 gives "0-0005".
        If UserDateDaysIn >= 0 Then
            UserDateDaysInStr = "1" & Format(CType(UserDateDaysIn, Integer), "0000")
        Else
            UserDateDaysInStr = "0" & Format(CType(30 - Math.Abs(UserDateDaysIn), Integer), "0000")
        End If

        Dim UserDateYearStr As String = ""
        ' Pads the year count to four digits, so 7 becomes "0007" and text sorting agrees with
        ' numeric order up to 9999.
        UserDateYearStr = Format(CType(UserDateYearsNum, Integer), "0000")

        ' Column order is id, event index, label, name, family, min, parents, date, day offset,
        ' years, date number, day key and year key. The numeric values become text as they are put
        ' into the String array.
        row = New String() {UserId, iEvent, EventType, UserName, UserFam, UserMin, UserParents, UserDate, UserDateDaysIn, UserDateYearsNum, UserDateNum, UserDateDaysInStr, UserDateYearStr}

        dtg.Rows.Add(row)
    End Sub

End Class
