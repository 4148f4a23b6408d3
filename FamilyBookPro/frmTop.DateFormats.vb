' Runs part of the main form: the password gate that opens the form and may load a starting
' family, picking a family from the list, cycling the month's birthdays and weddings through a
' label on a timer, and redrawing date labels when the user picks a date format. The routines pass
' almost nothing as parameters and work through shared fields instead. A caller sets values such
' as loadedFamId, LoadOrRefresh, SetSize, DateFormatIndex or iUser and then calls a routine that
' reads them. DateFormatIndex values 0 to 2 select forms of the English date text and 3 to 5 forms
' of the Hebrew date text. Many of the remaining handlers only swap the cursor between hand and
' arrow.
Imports System.IO
Imports OleDb
Imports System.Security.Permissions
Imports System.Security.Principal
Imports System.Security
Imports System.Runtime.InteropServices
Imports WMPLib
Imports System.Threading
Imports excel = Microsoft.Office.Interop.Excel ' add .net (Microsoft Excel 14.0 Object Library) reference


Partial Public Class frmTop
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' And binds tighter than Or, so the form opens when the typed password matches, or when
    ''' lblAppStr is FamilyBookView and userPasswordMust is 0. Or and And do not short-circuit, so
    ''' every operand is evaluated. On failure only the prompt label changes and the box is cleared,
    ''' which leaves the user on the password screen.
    ''' </summary>
    Private Sub UserAccess()
        If txtPassword.Text = userPassword Or lblAppStr = "FamilyBookView" And userPasswordMust = 0 Then
            frmMp3.Mp3Stop()
            frmMp3.tmrMusic.Enabled = True
            ' The warning does not stop anything after it. Each language is tested separately, so
            ' an aLang other than Heb or Eng shows no message at all.
            If DBWrite = False Then
                If aLang = "Heb" Then
                    MsgBox("אין לתוכנה אפשרות לכתוב לקובץ הנתונים" & vbCrLf & _
                       "בדוק הרשאות לספרייה והפעל את התוכנה מחדש" & vbCrLf & _
                       "התוכנה תיפתח לקריאה בלבד", MsgBoxStyle.ApplicationModal, MessageBoxOptions.RightAlign)
                    ' the application will load without database writing permission
                End If
                If aLang = "Eng" Then
                    MsgBox("The Application Cannot Write to the DataBase" & vbCrLf & _
                           "Check the Folder Permissions and Restart the Application" & vbCrLf & _
                           "The Application will Open In Read Only Mode", MsgBoxStyle.ApplicationModal)
                End If
            End If
            TlpTop.Visible = False
            TlpTopShape.Visible = False
            TlpAbout.Visible = False
            ' A nonzero StartFamId opens that family with the same field order a list click uses:
            ' ShowLoaderString, loadedFamId and LoadOrRefresh are set, Full or Big first calls
            ' LoadFamilyInFull, Map sets SetDorDownOrUp to add, and loadFamily runs last. With no
            ' start family the form goes to the Select state.
            If StartFamId <> 0 Then
                FormFocus = "Show"
                ShowLoaderString = StartFamName
                loadedFamId = StartFamId
                LoadOrRefresh = "Load"
                If SetSize = "Full" Or SetSize = "Big" Then
                    LoadFamilyInFull()
                End If
                If SetSize = "Map" Then
                    SetDorDownOrUp = "add"
                End If
                loadFamily()
            Else
                FormFocus = "Select"
                CheckNumberOfFamilies()
            End If
            BtnShowFamilyList.Visible = True
            BtnShowUsersList.Visible = True
            ShowControlButtons()
            LoadCurrentMonth()
            ' Both frmMp3.tmrMusic, enabled at the top, and this form's own tmrMusic end up
            ' enabled after a successful entry.
            frmMp3.Mp3Stop()
            tmrMusic.Enabled = True
        Else
            If aLang = "Heb" Then lblEnterPassword.Text = "הסיסמא שהקשת אינה נכונה, נא שנית"
            If aLang = "Eng" Then lblEnterPassword.Text = "The Password is Incorrect, Please Try Again"
            txtPassword.Text = ""
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Resetting EventCount to 0 makes the next tmrShowEvents tick show entry 1, because the tick
    ''' increments the counter before reading.
    ''' </summary>
    Private Sub loadEvents()
        CheckEventsByMonth()
        ShowEvents()
        TmrShowEventsEnable()
        EventCount = 0
    End Sub


    Private Sub BtnAbout_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAbout.Click
    End Sub

    Private Sub BtnAbout_MouseLeave1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAbout.MouseLeave
        Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnAbout_MouseMove3(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnAbout.MouseMove
        ' Hovering shows the about panel. The mouse-leave handler only restores the arrow cursor
        ' and leaves TlpAbout visible.
        TlpAbout.Visible = True
        Cursor = Cursors.Hand
    End Sub


    Private Sub BtnLicense_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLicense.Click
        loadLicense()
    End Sub

    Private Sub loadLicense()
        ' The licensing executable is launched only if it exists in AppPath. Shell gives it focus
        ' and, with Wait set to False, returns at once without waiting for it to exit. If the file
        ' is missing, the message goes through messageOnTop.
        Dim appLic As String = AppPath & "\FamilyBookLicence.exe"
        If IO.File.Exists(appLic) Then
            Shell(AppPath & "\FamilyBookLicence.exe PrivivelFB", AppWinStyle.NormalFocus, False, -1)
        Else
            If aLang = "Heb" Then msgStr = "תוכנת הרישוי לא נמצאה, נא התקן את התוכנה מחדש"
            If aLang = "Eng" Then msgStr = "License Application was not Found. Please Reinstall FamilyBook Application"
            messageOnTop()
        End If
    End Sub

    Private Sub BtnPassword_MouseLeave1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPassword.MouseLeave
        Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnPassword_MouseMove2(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnPassword.MouseMove
        Cursor = Cursors.Hand
    End Sub


    Private Sub BtnLicense_MouseLeave1(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnLicense.MouseLeave
        Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnLicense_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnLicense.MouseMove
        Cursor = Cursors.Hand
    End Sub


    Private Sub lblLicense_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLicense.Click
    End Sub

    ''' <summary>
    ''' FormFocusList is set before any check, so even an ignored click marks the family list as
    ''' focused.
    ''' </summary>
    Private Sub LstFamily_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstFamily.Click
        FormFocusList = "ShowFamilyList"
        ' Column 1 holds the family id and column 2 its name. An id of 0 is ignored, and clicking
        ' the family that is already loaded only hides the cache panel.
        If LstFamily.SelectedItems.Item(0).SubItems(1).Text = 0 Then Exit Sub
        If loadedFamId = LstFamily.SelectedItems.Item(0).SubItems(1).Text.ToString Then PnlCache.Visible = False : Exit Sub
        c_index = LstFamily.FocusedItem.Index
        c_famId = LstFamily.SelectedItems.Item(0).SubItems(1).Text
        c_FamName = LstFamily.SelectedItems.Item(0).SubItems(2).Text
        ' checkFamilyCache reads the c_ fields set above and reports through c_FamCheckStatus. For
        ' NoFam or NameConflict, RemoveLineFromFile runs while those fields are still set. The
        ' name is copied first because the fields are cleared before the message is built.
        checkFamilyCache()
        If c_FamCheckStatus = "NoFam" Or c_FamCheckStatus = "NameConflict" Then
            RemoveLineFromFile()
            Dim problemFamName As String = c_FamName
            c_famId = 0
            c_FamName = ""
            c_FamCheckStatus = ""
            c_index = 0
            If aLang = "Heb" Then msgStr = "יש בעיה בהצגת משפחת " & problemFamName
            If aLang = "Eng" Then msgStr = "There is a Problem to Load " & problemFamName & " Family"
            messageOnTop()
        Else
            ' The loader text is set before ShowLoader, and DoEvents lets the window paint before
            ' the long load. loadedFamId and LoadOrRefresh are set before loadFamily, matching the
            ' order in UserAccess.
            ShowLoaderString = LstFamily.SelectedItems.Item(0).SubItems(2).Text.ToString
            ShowLoader()
            Application.DoEvents()
            loadedFamId = LstFamily.SelectedItems.Item(0).SubItems(1).Text.ToString
            LoadOrRefresh = "Load"
            If SetSize = "Full" Or SetSize = "Big" Then
                LoadFamilyInFull()
            End If
            If SetSize = "Map" Then
                SetDorDownOrUp = "add"
            End If
            loadFamily()
            Application.DoEvents()
            loader.Close()
            loader.Dispose()
        End If
        PnlCache.Visible = False
    End Sub

    Private Sub LstFamily_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LstFamily.ColumnClick
    End Sub

    Private Sub LstFamily_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LstFamily.MouseClick
    End Sub

    Private Sub LstFamily_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LstFamily.MouseDown
    End Sub

    Private Sub LstFamily_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstFamily.MouseLeave
    End Sub

    Private Sub LstFamily_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LstFamily.MouseMove
    End Sub

    Private Sub LstFamily_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstFamily.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' The wait text depends on LoadOrRefresh: Load and New give the loading wording and Refresh
    ''' the refreshing wording. Any other value leaves the label's earlier text in place. The
    ''' message timer is stopped, loader is hidden and loaderShow is displayed.
    ''' </summary>
    Private Sub ShowLoader()
        FormFocusLoader = "ShowWait"
        If aLang = "Heb" Then
            If LoadOrRefresh = "Load" Or LoadOrRefresh = "New" Then loaderShow.lblMessageOnly.Text = "מטעין את משפחת " & ShowLoaderString
            If LoadOrRefresh = "Refresh" Then loaderShow.lblMessageOnly.Text = "מרענן את משפחת " & ShowLoaderString
        End If
        If aLang = "Eng" Then
            If LoadOrRefresh = "Load" Or LoadOrRefresh = "New" Then loaderShow.lblMessageOnly.Text = "Loading " & ShowLoaderString
            If LoadOrRefresh = "Refresh" Then loaderShow.lblMessageOnly.Text = "Refreshing " & ShowLoaderString
        End If
        tmrMessageStop()
        loader.Visible = False
        loaderShow.Show()
    End Sub

    ''' <summary>
    ''' Each tick shows one event from row 0 of the UserDateMonth arrays. EventCount is advanced
    ''' before it is read, so entries are read from index 1 upward.
    ''' </summary>
    Private Sub tmrShowEvents_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrShowEvents.Tick
        lblMessage.Font = New Font("Tahoma", 8, FontStyle.Bold)
        Dim sMessage As String = ""
        Dim kidsStr As String = ""
        EventCount = EventCount + 1
        Dim i As Integer = EventCount
        ' For a birth, UName and FName stand alone if either parent is blank. Otherwise the text
        ' adds the Min value on its own line and the mother and father joined by "and" or its
        ' Hebrew form. A wedding shows the parents joined the same way above FName. A type
        ' matching neither leaves both strings empty.
        If UserDateMonthEventType(0, i) = "EngBirth" Or UserDateMonthEventType(0, i) = "HebBirth" Then
            If UserDateMonthMother(0, i) = "" Or UserDateMonthFather(0, i) = "" Then
                kidsStr = UserDateMonthUName(0, i) & " " & UserDateMonthFName(0, i)
            Else
                If aLang = "Heb" Then kidsStr = UserDateMonthUName(0, i) & " " & UserDateMonthFName(0, i) & vbCrLf & _
                    UserDateMonthMin(0, i) & vbCrLf & UserDateMonthMother(0, i) & " ו" & UserDateMonthFather(0, i)
                If aLang = "Eng" Then kidsStr = UserDateMonthUName(0, i) & " " & UserDateMonthFName(0, i) & vbCrLf & _
                    UserDateMonthMin(0, i) & vbCrLf & UserDateMonthMother(0, i) & " and " & UserDateMonthFather(0, i)
            End If
        End If
        If UserDateMonthEventType(0, i) = "EngWed" Or UserDateMonthEventType(0, i) = "HebWed" Then
            If aLang = "Heb" Then kidsStr = UserDateMonthMother(0, i) & " ו" & UserDateMonthFather(0, i) & vbCrLf & _
                  UserDateMonthFName(0, i)
            If aLang = "Eng" Then kidsStr = UserDateMonthMother(0, i) & " and " & UserDateMonthFather(0, i) & vbCrLf & _
                  UserDateMonthFName(0, i)
        End If
        ' The today flag is compared as the string "True". A match uses the "day" wording in red
        ' and anything else the "date" wording in black. Either way the label stacks the heading,
        ' the names text and the date.
        If UserDateMonthDateToday(0, i) = "True" Then
            If UserDateMonthEventType(0, i) = "EngWed" Or UserDateMonthEventType(0, i) = "HebWed" Then
                If aLang = "Heb" Then sMessage = "יום נישואים"
                If aLang = "Eng" Then sMessage = "Wedding Day"
            End If
            If UserDateMonthEventType(0, i) = "EngBirth" Or UserDateMonthEventType(0, i) = "HebBirth" Then
                If aLang = "Heb" Then sMessage = "יום הולדת"
                If aLang = "Eng" Then sMessage = "Birth Day"
            End If
            lblMessage.Text = sMessage & vbCrLf & kidsStr & vbCrLf & UserDateMonthDate(0, i)
            lblMessage.ForeColor = Color.Red
        Else
            If UserDateMonthEventType(0, i) = "EngWed" Or UserDateMonthEventType(0, i) = "HebWed" Then
                If aLang = "Heb" Then sMessage = "תאריך נישואים"
                If aLang = "Eng" Then sMessage = "Wedding Date"
            End If
            If UserDateMonthEventType(0, i) = "EngBirth" Or UserDateMonthEventType(0, i) = "HebBirth" Then
                If aLang = "Heb" Then sMessage = "תאריך הולדת"
                If aLang = "Eng" Then sMessage = "Birth Date"
            End If
            lblMessage.Text = sMessage & vbCrLf & kidsStr & vbCrLf & UserDateMonthDate(0, i)
            lblMessage.ForeColor = Color.Black
        End If
        ' The counter wraps once it reaches UserDateMonthEventMax(0). With a max of 3, ticks show
        ' entries 1, 2, 3, then 1 again. With a max of 0 the counter resets after every tick, and
        ' each tick shows index 1.
        If EventCount >= UserDateMonthEventMax(0) Then
            EventCount = 0
        End If
    End Sub

    Private Sub lblMessage_Click_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMessage.Click
    End Sub


    Private Sub BtnSettings_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSettings.MouseEnter
        PnlHide()
    End Sub

    Private Sub BtnSettings_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSettings.MouseLeave
        Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnSettings_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnSettings.MouseMove
        Cursor = Cursors.Hand
    End Sub

    Private Sub BtnEmailSettings_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEmailSettings.MouseEnter
        PnlHide()
    End Sub

    Private Sub BtnEmailSettings_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEmailSettings.MouseLeave
        Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnEmailSettings_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnEmailSettings.MouseMove
        Cursor = Cursors.Hand
    End Sub


    Private Sub PnlPicFam_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlPicFam.MouseMove
        PnlCache.Visible = False
    End Sub

    Private Sub PnlPicFam_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlPicFam.Paint
    End Sub
    ''' <summary>
    ''' While Status is Edit the counter does not move. The test is equality with 30, so the
    ''' pictures start on the thirtieth counted tick, and later ticks push the counter past 30 and
    ''' do nothing more.
    ''' </summary>
    Private Sub TmrFrmTopAction_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrFrmTopAction.Tick
        If Status = "Edit" Then
            Exit Sub
        End If
        TopActionSnia = TopActionSnia + 1
        If TopActionSnia = 30 Then
            ' And binds tighter than Or, so this reads as more than 10 pictures in Full size, or
            ' Big size with any picture count.
            If p_StrFamilyPicturesMax > 10 And SetSize = "Full" Or SetSize = "Big" Then
                ShowFamilyPics()
                TmrFamilyPicTrue()
            End If
        End If
    End Sub

    Private Sub TlpPicPic_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TlpPicPic.MouseEnter
        If PicPicFam.Visible = True Then
            ShowMouseMoveBigPic()
        End If
    End Sub

    Private Sub TlpPicPic_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TlpPicPic.MouseLeave
        HideMouseMoveBigPic()
    End Sub

    ''' <summary>
    ''' Hides the enlarged picture panel, drops its image reference and turns Timer1 back on.
    ''' </summary>
    Private Sub HideMouseMoveBigPic()
        Cursor = Cursors.Arrow
        PnlBigPic.Visible = False
        PicBig.Image = Nothing
        Timer1.Enabled = True
    End Sub

    Private Sub TlpPicPic_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TlpPicPic.MouseMove
    End Sub
    Private Sub TlpPicPic_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpPicPic.Paint
    End Sub

    Private Sub cmbView_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cmbView_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CmbDatesShow_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ' change lang form
    Private Sub CmbSetLang_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CmbSetView_SelectedIndexChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSetView.SelectedIndexChanged
        ' The Hebrew and English captions for Text both select the text view. Any other choice
        ' hides control text.
        If CmbSetView.Text = "טקסט" Or CmbSetView.Text = "Text" Then
            SetFormLangShowControlText()
        Else
            SetFormLangHideControlText()
        End If
    End Sub

    ''' <summary>
    ''' DateFormatIndex is stored before the early exit, so on the Select or Password screens the
    ''' choice is only recorded. Otherwise the panels are hidden and the member and wedding date
    ''' labels are redrawn at once.
    ''' </summary>
    Private Sub CmbDatesShow_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDatesShow.SelectedIndexChanged
        tmrMessageStop()
        DateFormatIndex = CmbDatesShow.SelectedIndex
        If FormFocus = "Select" Or FormFocus = "Password" Then Exit Sub
        PnlHide()
        ChangeDateFormatView()
        ChangeDateFormatViewFirstDate()
    End Sub

    ''' <summary>
    ''' Initial setup starts from DateSyntaxInt, draws every date label, and then calls
    ''' CmbDatesShowAdd.
    ''' </summary>
    Public Sub ChangeDateFormatViewFirst()
        DateFormatIndex = DateSyntaxInt
        ChangeDateFormatView()
        ChangeDateFormatViewFirstDate()
        CmbDatesShowAdd()
    End Sub

    Private Sub ChangeDateFormatViewFirstDate()
        ' Setting the key to WedDate makes DateFormatIndexSetAny return a single Hebrew token for
        ' index 5. That routine clears the key when it ends, but the early exit below skips it, so
        ' the key stays set until the next formatting call.
        DateFormatIndexKey = "WedDate"
        ' A wedding date equal to this fixed date blanks the parents' date label and skips all
        ' formatting.
        If m_StrWedDate = CDate("11/11/1111") Then
            lblParentDate.Text = ""
            Exit Sub
        Else
            ' CheckUdates receives the size code and date through CheckDsize and CheckDfs, and its
            ' text is read back from CheckDStr. For 05/03/1990, codes 1 and 4 keep 1990, codes 2
            ' and 6 keep 03/1990, 8 and 9 keep the whole string and 0 keeps nothing. Any other
            ' code leaves checkIndexDateEng as it was before.
            CheckDsize = m_StrDSize
            CheckDfs = m_StrWedDate
            CheckUdates()
            If m_StrDSize = "0" Then checkIndexDateEng = ""
            If m_StrDSize = "1" Or m_StrDSize = "4" Then checkIndexDateEng = Mid(CheckDStr, 7, 4)
            If m_StrDSize = "2" Or m_StrDSize = "6" Then checkIndexDateEng = Mid(CheckDStr, 4, 7)
            If m_StrDSize = "9" Or m_StrDSize = "8" Then checkIndexDateEng = CheckDStr
        End If
        Dim checkIndexDateEng1 As String
        Dim checkIndexDateEng2 As String
        ' Indexes 0 to 2 format the English text. Indexes 3 to 5 first load the Hebrew wedding
        ' date into checkIndexDateHeb. Either way the result is copied out of m_StrUsersDateFormat
        ' at once, because other formatting calls reuse that field.
        If DateFormatIndex = 0 Or DateFormatIndex = 1 Or DateFormatIndex = 2 Then
            DateFormatIndexSetAny()
            checkIndexDateEng1 = m_StrUsersDateFormat
        End If
        If DateFormatIndex = 3 Or DateFormatIndex = 4 Or DateFormatIndex = 5 Then
            checkIndexDateHeb = m_StrWedDateHeb
            DateFormatIndexSetAny()
            checkIndexDateEng2 = m_StrUsersDateFormat
        End If
        ' With Hebrew dates shown, an English index fills lblParentDate with the English date and
        ' LblDateHeb with the Hebrew one, but only when the English text is not empty. A Hebrew
        ' index swaps them: the formatted Hebrew date goes in lblParentDate, blanked if empty, and
        ' the English text goes in LblDateHeb.
        If ShowHebDates = "True" Then
            LblDateHeb.Visible = True
            If DateFormatIndex = 0 Or DateFormatIndex = 1 Or DateFormatIndex = 2 Then
                If checkIndexDateEng1 <> "" Then
                    If aLang = "Heb" Then lblParentDate.Text = "התחתנו ב: " & checkIndexDateEng1
                    If aLang = "Eng" Then lblParentDate.Text = "Merried In: " & checkIndexDateEng1
                    LblDateHeb.Text = m_StrWedDateHeb
                End If
            Else
                If aLang = "Heb" Then lblParentDate.Text = "התחתנו ב: " & checkIndexDateEng2
                If aLang = "Eng" Then lblParentDate.Text = "Merried In: " & checkIndexDateEng2
                If checkIndexDateEng2 = "" Then
                    lblParentDate.Text = ""
                End If
                LblDateHeb.Text = checkIndexDateEng
            End If
        Else
            ' Without Hebrew dates LblDateHeb is hidden, and only an English index rewrites
            ' lblParentDate. A Hebrew index leaves that label's earlier text.
            If DateFormatIndex = 0 Or DateFormatIndex = 1 Or DateFormatIndex = 2 Then
                If aLang = "Heb" Then lblParentDate.Text = "התחתנו ב: " & checkIndexDateEng1
                If aLang = "Eng" Then lblParentDate.Text = "Merried In: " & checkIndexDateEng1
            End If
            LblDateHeb.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reduces checkIndexDateEng or checkIndexDateHeb to the form chosen by DateFormatIndex and
    ''' leaves the result in m_StrUsersDateFormat. Callers must fill the input field first. An index
    ''' outside 0 to 5 leaves the previous result in place.
    ''' </summary>
    Private Sub DateFormatIndexSetAny()
        If DateFormatIndex = 0 Or DateFormatIndex = 1 Or DateFormatIndex = 2 Then
            If DateFormatIndex = 0 Then m_StrUsersDateFormat = checkIndexDateEng
            ' Indexes 1 and 2 both cut English text down to a year. A ten-character 05/03/1990
            ' gives Mid from 7 for 4, which is 1990. A seven-character 03/1990 gives Mid from 4,
            ' also 1990. Other lengths pass through whole.
            If DateFormatIndex = 1 Then
                m_StrUsersDateFormat = checkIndexDateEng
                If Len(checkIndexDateEng) = 10 Then m_StrUsersDateFormat = Mid(checkIndexDateEng, 7, 4)
                If Len(checkIndexDateEng) = 7 Then m_StrUsersDateFormat = Mid(checkIndexDateEng, 4, 7)
            End If
            If DateFormatIndex = 2 Then
                m_StrUsersDateFormat = checkIndexDateEng
                If Len(checkIndexDateEng) = 10 Then m_StrUsersDateFormat = Mid(checkIndexDateEng, 7, 4)
                If Len(checkIndexDateEng) = 7 Then m_StrUsersDateFormat = Mid(checkIndexDateEng, 4, 7)
            End If
        End If
        ' Index 3 passes the full Hebrew text through unchanged.
        If DateFormatIndex = 3 Then
            m_StrUsersDateFormat = checkIndexDateHeb
        End If
        ' Indexes 4 and 5 split the Hebrew text on spaces with SplitBySpace and take the element
        ' at StrSplitMax. Empty text yields an empty result. Under the WedDate key index 5 matches
        ' index 4. Otherwise the two split results are joined with " - ".
        If DateFormatIndex = 4 Or DateFormatIndex = 5 Then
            Dim checkDateHebTo As String = ""
            Dim checkDateHebFrom As String = ""
            If checkIndexDateHeb <> "" Then
                StrSplitBySpace = checkIndexDateHeb
                SplitBySpace()
                checkDateHebTo = StrSplictStr(StrSplitMax)
            End If
            If DateFormatIndex = 4 Then
                m_StrUsersDateFormat = checkDateHebTo
            End If
            If DateFormatIndex = 5 Then
                If checkIndexDateHeb = "" Then
                    m_StrUsersDateFormat = checkDateHebTo
                Else
                    StrSplitBySpace = checkIndexDateHeb
                    SplitBySpace()
                    checkDateHebFrom = StrSplictStr(StrSplitMax)
                    If DateFormatIndexKey = "WedDate" Then
                        m_StrUsersDateFormat = checkDateHebTo
                    Else
                        m_StrUsersDateFormat = checkDateHebFrom & " - " & checkDateHebTo
                    End If
                End If
            End If
        End If
        ' Clearing the key limits WedDate to this one call.
        DateFormatIndexKey = ""
    End Sub

    ''' <summary>
    ''' For each member from 1 to cFamNum, iUser is set before DateFormatIndexSet runs, and
    ''' m_StrUsersDateFormat is then copied into arrLbl at the same index.
    ''' </summary>
    Private Sub ChangeDateFormatView()
        Dim i As Integer
        For i = 1 To cFamNum
            iUser = i
            Call DateFormatIndexSet()
            arrLbl(i).Text = m_StrUsersDateFormat
        Next
        ' After the loop i is cFamNum + 1, so labels 21 and 22 are refreshed only when cFamNum is
        ' 19 or less. With 5 members i is 6 and both are updated, and with 20 members i is 21 and
        ' they are skipped. With no members the loop does not run, i is 1, and they are updated.
        If i < 21 Then
            For i = 21 To 22
                iUser = i
                Call DateFormatIndexSet()
                arrLbl(i).Text = m_StrUsersDateFormat
            Next
        End If
    End Sub

End Class
