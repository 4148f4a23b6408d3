' Localizes, recolors and enables or disables the controls of the main form, and resets its
' family-picture and family-member state. Most routines branch on the shared aLang string, acting
' only on "Heb" or "Eng" and leaving text untouched for any other value. ShowControlButtons relies
' on EnablePnlCmd and then overrides part of its result, so the order of steps inside it decides
' the final enabled state. loadFamilyUserId copies loadedFamId into m_StrFamId and clears the
' member-id slots before the Get routines run. SetFormLang reads m_StrUsersLoadFamId from that
' step to caption the per-member button arrays.
Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the family-picture area to its empty state: no image, a prompt in the current
    ''' language, an empty list and no borders on the panel or layout cells.
    ''' </summary>
    Private Sub ResetFamilyPic()

        PicPicFam.Image = Nothing

        ' The prompt is set only for "Heb" or "Eng"; with any other aLang the label keeps whatever
        ' text it had before.
        If aLang = "Heb" Then

            LblPicFam.Text = "בחר בתמונה מהרשימה"

        End If

        If aLang = "Eng" Then

            LblPicFam.Text = "Select a Picture from the List"

        End If

        LstPicFam.Items.Clear()

        PnlPicFam.BorderStyle = BorderStyle.None

        TlpPicFam.CellBorderStyle = TableLayoutPanelCellBorderStyle.None

        LstPicFam.Text = "0"

    End Sub
    ''' <summary>
    ''' Clears the per-picture name, size and title arrays and then zeroes both picture counters.
    ''' </summary>
    Private Sub ResetFamilyPicInfo()

        ' The current count is the loop bound, so the arrays must be cleared before the count is
        ' zeroed; with a count of 0 the loop body never runs. Index 0 is not touched.
        For i = 1 To p_StrFamilyPicturesMax

            p_strfamilyPicName(i) = ""

            ' Size is reset to "N" rather than to an empty string, so code reading a cleared slot
            ' sees "N".
            p_strfamilyPicSize(i) = "N"

            p_strfamilyPicTitle(i) = ""

        Next

        p_StrFamilyPicturesMax = 0

        ' Only the counter is reset here; no arrays are cleared for this count in this routine.
        p_StrZogPicturesMax = 0


    End Sub

    ''' <summary>
    ''' Shows the tab control and family move panel, then sets each command's enabled state from
    ''' DBWrite, NoHeb, loadedFamId and MaxFamilyRows.
    ''' </summary>
    Private Sub ShowControlButtons()

        TabControl1.Visible = True

        TlpFamMove.Visible = True

        ' EnablePnlCmd turns on a broad set of commands, including CmbSetLang, BtnDeleteFamily and
        ' CmbDatesShow; the checks below run after it and override those three, so they must stay
        ' below this call.
        If DBWrite = True Then

            EnablePnlCmd()

        End If

        CmbDatesShow.Enabled = True

        ' When NoHeb is True the language combo stays disabled even if EnablePnlCmd just enabled
        ' it.
        If NoHeb = True Then

            CmbSetLang.Enabled = False

        Else

            CmbSetLang.Enabled = True

        End If

        CmbSetView.Enabled = True

        BtnChangeColor.Enabled = True

        btnShowHistory.Enabled = True

        BtnShowPic.Enabled = True

        BtnShowVid.Enabled = True

        btnShowReports.Enabled = True

        BtnCalendar.Enabled = True

        BtnYearCalendar.Enabled = True

        BtnMyFamilyApps.Enabled = True

        ' A loadedFamId of 0 means no family is loaded, so view and navigation controls are
        ' disabled; for example CmbDatesShow, enabled a few lines above, ends up disabled.
        If loadedFamId = 0 Then

            PnlAction.Enabled = False

            CmbDatesShow.Enabled = False

            CmbSetView.Enabled = False

            ' cmbPicReplaceTime is set only in this branch, so when a family is loaded it keeps
            ' whatever state it had.
            cmbPicReplaceTime.Enabled = False

            TlpScroolBar.Enabled = False

            BtnSeqPrintScreen.Enabled = False

            BtnChangeColorMap.Enabled = False

        Else

            PnlAction.Enabled = True

            CmbDatesShow.Enabled = True

            CmbSetView.Enabled = True

            BtnChangeColor.Enabled = True

            TlpScroolBar.Enabled = True

            BtnSeqPrintScreen.Enabled = True

            BtnChangeColorMap.Enabled = True


        End If

        ' Checked last so it wins over EnablePnlCmd: with MaxFamilyRows = 0 the delete button ends
        ' disabled even when DBWrite is True.
        If MaxFamilyRows = 0 Then

            BtnDeleteFamily.Enabled = False

        Else

            BtnDeleteFamily.Enabled = True

        End If


    End Sub

    ''' <summary>
    ''' Enables the command buttons across the tabs. DisablePnlCmd sets the same controls to False,
    ''' so a control added to one list should be added to the other as well.
    ''' </summary>
    Private Sub EnablePnlCmd()

        GetScreenshot.Enabled = True
        GetPictureCopy.Enabled = True
        GetPicturesExport.Enabled = True
        BtnAddFamily.Enabled = True
        BtnDeleteFamily.Enabled = True
        BtnSettings.Enabled = True
        BtnEmailSettings.Enabled = True
        BtnHelp.Enabled = True
        BtnAbout.Enabled = True
        BtnManageData.Enabled = True
        BtnManageFiles.Enabled = True
        BtnDeployFamily.Enabled = True
        BtnBackup.Enabled = True
        BtnLicense2.Enabled = True
        GetPicturesChange.Enabled = True
        btnCreateTree.Enabled = True
        btnCreateFamilyTree.Enabled = True
        btnShowReports.Enabled = True
        BtnAbout2.Enabled = True
        BtnEditHomePage.Enabled = True

        BtnChangeColor.Enabled = True
        BtnShowPic.Enabled = True
        BtnShowVid.Enabled = True
        btnShowHistory.Enabled = True
        BtnCalendar.Enabled = True
        BtnYearCalendar.Enabled = True
        cmbView.Enabled = True
        ' This enables the language combo unconditionally; a caller that needs the NoHeb rule must
        ' apply it after this call, as ShowControlButtons does.
        CmbSetLang.Enabled = True
        CmbDatesShow.Enabled = True

    End Sub


    ''' <summary>
    ''' Disables the same controls that EnablePnlCmd enables.
    ''' </summary>
    Private Sub DisablePnlCmd()

        GetScreenshot.Enabled = False
        GetPictureCopy.Enabled = False
        GetPicturesExport.Enabled = False
        BtnAddFamily.Enabled = False
        BtnDeleteFamily.Enabled = False
        BtnSettings.Enabled = False
        BtnEmailSettings.Enabled = False
        BtnHelp.Enabled = False
        BtnAbout.Enabled = False
        BtnManageData.Enabled = False
        BtnManageFiles.Enabled = False
        BtnDeployFamily.Enabled = False
        BtnBackup.Enabled = False
        BtnLicense2.Enabled = False
        GetPicturesChange.Enabled = False
        btnCreateTree.Enabled = False
        btnCreateFamilyTree.Enabled = False
        btnShowReports.Enabled = False
        BtnAbout2.Enabled = False
        BtnEditHomePage.Enabled = False


        'To Add from Edit panel
        BtnChangeColor.Enabled = False
        BtnShowPic.Enabled = False
        BtnShowVid.Enabled = False
        btnShowHistory.Enabled = False
        BtnCalendar.Enabled = False
        BtnYearCalendar.Enabled = False
        cmbView.Enabled = False
        CmbSetLang.Enabled = False
        CmbDatesShow.Enabled = False

    End Sub

    ''' <summary>
    ''' Loads the member data for the current family. m_StrFamId is set from loadedFamId, and the
    ''' slots are cleared before the three Get routines run.
    ''' </summary>
    Private Sub loadFamilyUserId()

        m_StrFamId = loadedFamId

        ' The slots are zeroed before reloading, so data from a previously loaded family does not
        ' remain in them.
        resetFamilyUsersId()
        GetFamilyUsersId()
        getFamilyUsersDetails()
        GetFamilyUsersPictures()


    End Sub

    ''' <summary>
    ''' Zeroes member-id slots 1 to 24; index 0 is left as it is.
    ''' </summary>
    Private Sub resetFamilyUsersId()

        For i = 1 To 24

            m_StrUsersId(i) = 0

            ' A zero here is read by SetFormLang as a member with no linked family, which selects
            ' the "Add Family" caption instead of "Remove Link".
            m_StrUsersLoadFamId(i) = 0

        Next

    End Sub


    ''' <summary>
    ''' Blanks the captions of the command buttons. SetFormLangShowControlText writes them back,
    ''' plus the tab captions.
    ''' </summary>
    Private Sub SetFormLangHideControlText()

        GetScreenshot.Text = ""
        GetPictureCopy.Text = ""
        GetPicturesExport.Text = ""
        GetPicturesChange.Text = ""
        BtnAddFamily.Text = ""
        BtnDeleteFamily.Text = ""
        BtnSettings.Text = ""
        BtnEmailSettings.Text = ""
        BtnHelp.Text = ""
        BtnAbout.Text = ""
        BtnDeployFamily.Text = ""
        BtnManageData.Text = ""
        BtnManageFiles.Text = ""
        BtnBackup.Text = ""
        BtnLicense2.Text = ""

        BtnShowVid.Text = ""
        BtnShowPic.Text = ""
        btnShowHistory.Text = ""
        btnCreateTree.Text = ""
        btnCreateFamilyTree.Text = ""
        BtnCalendar.Text = ""
        BtnYearCalendar.Text = ""
        btnShowReports.Text = ""
        BtnEditHomePage.Text = ""

    End Sub
    ''' <summary>
    ''' Restores the command and tab captions in the current language; with an aLang other than
    ''' "Heb" or "Eng" the blank captions left by SetFormLangHideControlText remain.
    ''' </summary>
    Private Sub SetFormLangShowControlText()

        If aLang = "Heb" Then

            TabAction.Text = "פעולות"
            TabApps.Text = "תוכניות"
            TabApps2.Text = "ייצוא"
            TabEdit.Text = "עריכה"
            TabView.Text = "תצוגה"
            TabManage.Text = "ניהול"
            TabSettings.Text = "הגדרות"

            GetScreenshot.Text = "צילום מסך"
            GetPictureCopy.Text = "יצוא לתיקיה"
            GetPicturesExport.Text = "יצוא למצגת"
            GetPicturesChange.Text = "החלף תמונות"
            BtnAddFamily.Text = "הוסף משפחה"
            BtnDeleteFamily.Text = "מחק משפחה"
            BtnSettings.Text = "הגדרות"
            BtnEmailSettings.Text = "הגדרות דואר"
            BtnHelp.Text = "עזרה"
            BtnAbout.Text = "אודות"
            BtnDeployFamily.Text = "הפצה"
            BtnManageData.Text = "נתונים"
            BtnManageFiles.Text = "קבצים"
            BtnBackup.Text = "גיבוי"
            BtnLicense2.Text = "רישוי"

            BtnShowVid.Text = "וידאו"
            BtnShowPic.Text = "תמונות"
            btnShowHistory.Text = "הסטוריה"
            btnCreateTree.Text = "עץ משפחתי"
            btnCreateFamilyTree.Text = "עץ משפחה"
            BtnCalendar.Text = "לוח שנה"
            BtnYearCalendar.Text = "אירועים לפי שנה"
            btnShowReports.Text = "דוחות"
            BtnEditHomePage.Text = "עריכת דף הבית"

        End If


        If aLang = "Eng" Then

            TabAction.Text = "Action"
            TabApps.Text = "Apps"
            TabApps2.Text = "Export"
            TabEdit.Text = "Edit"
            TabView.Text = "View"
            TabManage.Text = "Manage"
            TabSettings.Text = "Settings"

            GetScreenshot.Text = "Print Screen"
            GetPictureCopy.Text = "Export to Folder"
            GetPicturesExport.Text = "Export to PowerPoint"
            GetPicturesChange.Text = "Switch Pictures"
            BtnAddFamily.Text = "Add Family"
            BtnDeleteFamily.Text = "Delete Family"
            BtnSettings.Text = "Settings"
            BtnEmailSettings.Text = "E-Mail Settings"
            BtnHelp.Text = "Help"
            BtnAbout.Text = "About"
            BtnDeployFamily.Text = "Deploy"
            BtnManageData.Text = "Data"
            BtnManageFiles.Text = "Files"
            BtnBackup.Text = "Backup"
            BtnLicense2.Text = "License"

            BtnShowVid.Text = "Video"
            BtnShowPic.Text = "Pictures"
            btnShowHistory.Text = "History"
            btnCreateTree.Text = "Family Tree"
            btnCreateFamilyTree.Text = "Fam Tree"
            BtnCalendar.Text = "Calendar"
            BtnYearCalendar.Text = "Events By Year"
            btnShowReports.Text = "Reports"
            BtnEditHomePage.Text = "Home Page Edit"

        End If


    End Sub
    ''' <summary>
    ''' Applies the selected color scheme with three shades: ColorSelectIntHigh for panels and table
    ''' layouts, ColorSelectInt for buttons, and ColorSelectIntLow for TplTop only.
    ''' </summary>
    Private Sub setColor()

        ' Color.FromArgb(Integer) reads the value as a 32-bit ARGB number, so the alpha byte comes
        ' from the stored integer too; a value whose top byte is 0 gives a fully transparent
        ' color.
        PnlSet.BackColor = Color.FromArgb(ColorSelectIntHigh)

        TlpTop.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpView.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpAction.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpApplication.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpApplication2.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpManage.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpSettings.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpEdit.BackColor = Color.FromArgb(ColorSelectIntHigh)

        ' Buttons get the middle shade so they stand apart from the High-shade layouts they sit
        ' on.
        GetScreenshot.BackColor = Color.FromArgb(ColorSelectInt)
        GetPictureCopy.BackColor = Color.FromArgb(ColorSelectInt)
        GetPicturesExport.BackColor = Color.FromArgb(ColorSelectInt)
        GetPicturesChange.BackColor = Color.FromArgb(ColorSelectInt)
        BtnAddFamily.BackColor = Color.FromArgb(ColorSelectInt)
        BtnDeleteFamily.BackColor = Color.FromArgb(ColorSelectInt)
        BtnSettings.BackColor = Color.FromArgb(ColorSelectInt)
        BtnEmailSettings.BackColor = Color.FromArgb(ColorSelectInt)
        BtnHelp.BackColor = Color.FromArgb(ColorSelectInt)
        BtnAbout.BackColor = Color.FromArgb(ColorSelectInt)
        BtnDeployFamily.BackColor = Color.FromArgb(ColorSelectInt)
        BtnManageData.BackColor = Color.FromArgb(ColorSelectInt)
        BtnManageFiles.BackColor = Color.FromArgb(ColorSelectInt)
        BtnBackup.BackColor = Color.FromArgb(ColorSelectInt)
        BtnLicense2.BackColor = Color.FromArgb(ColorSelectInt)

        BtnShowVid.BackColor = Color.FromArgb(ColorSelectInt)
        BtnShowPic.BackColor = Color.FromArgb(ColorSelectInt)
        btnShowHistory.BackColor = Color.FromArgb(ColorSelectInt)
        btnCreateTree.BackColor = Color.FromArgb(ColorSelectInt)
        btnCreateFamilyTree.BackColor = Color.FromArgb(ColorSelectInt)
        BtnCalendar.BackColor = Color.FromArgb(ColorSelectInt)
        BtnYearCalendar.BackColor = Color.FromArgb(ColorSelectInt)

        btnShowReports.BackColor = Color.FromArgb(ColorSelectInt)

        BtnEditHomePage.BackColor = Color.FromArgb(ColorSelectInt)

        BtnAbout2.BackColor = Color.FromArgb(ColorSelectInt)
        BtnMyFamilyApps.BackColor = Color.FromArgb(ColorSelectInt)
        BtnChangeColor.BackColor = Color.FromArgb(ColorSelectInt)
        BtnShowFamilyList.BackColor = Color.FromArgb(ColorSelectInt)
        BtnShowUsersList.BackColor = Color.FromArgb(ColorSelectInt)
        BtnPassword.BackColor = Color.FromArgb(ColorSelectInt)
        BtnAbout.BackColor = Color.FromArgb(ColorSelectInt)
        BtnLicense.BackColor = Color.FromArgb(ColorSelectInt)
        BtnEditFamInfo.BackColor = Color.FromArgb(ColorSelectInt)
        BtnSaveDragPic.BackColor = Color.FromArgb(ColorSelectInt)

        BtnShow.BackColor = Color.FromArgb(ColorSelectInt)

        btnHebEvents.BackColor = Color.FromArgb(ColorSelectInt)
        btnEngEvents.BackColor = Color.FromArgb(ColorSelectInt)
        btnMemoryEngEvents.BackColor = Color.FromArgb(ColorSelectInt)
        btnMemoryHebEvents.BackColor = Color.FromArgb(ColorSelectInt)
        BtnEventNext.BackColor = Color.FromArgb(ColorSelectInt)
        BtnEventPrevios.BackColor = Color.FromArgb(ColorSelectInt)
        BtnEventPrevios.BackColor = Color.FromArgb(ColorSelectInt)
        BtnThisMonth.BackColor = Color.FromArgb(ColorSelectInt)
        BtnExcel.BackColor = Color.FromArgb(ColorSelectInt)
        BtnChangeColorMap.BackColor = Color.FromArgb(ColorSelectInt)


        TlpAbout.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpAbout2.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpMyFamilyApps.BackColor = Color.FromArgb(ColorSelectIntHigh)
        PnlMyFamilyApps.BackColor = Color.FromArgb(ColorSelectIntHigh)
        PnlEvents.BackColor = Color.FromArgb(ColorSelectIntHigh)
        ' Only TplTop takes the Low shade; everything else in this routine uses High or the button
        ' shade.
        TplTop.BackColor = Color.FromArgb(ColorSelectIntLow)


    End Sub
    ''' <summary>
    ''' Sets the form direction and the captions of most form controls for aLang, including the
    ''' per-member button arrays when a family is loaded.
    ''' </summary>
    Private Sub SetFormLang()
        With Me

            ' Inside this With block a leading dot refers to a member of this form.
            Dim i As Integer

            Dim iMin As Integer = 1

            ' The first pass over the member arrays runs from 1 to cFamNum; the loop below then
            ' switches to slots 21 and 22.
            Dim iMax As Integer = cFamNum


            ' Hebrew always sets the form to right-to-left; English below sets it from aLangRtl.
            If aLang = "Heb" Then

                .RightToLeft = Windows.Forms.RightToLeft.Yes

                ' Items are appended without clearing the list first, so each call adds three more
                ' entries to CmbSetView.
                CmbSetView.Items.Add("טקסט")
                CmbSetView.Items.Add("צלמית")
                CmbSetView.Items.Add("שניהם")

                .BtnShowFamilyList.Text = "משפחה"
                .BtnShowUsersList.Text = "בן משפחה"

                .lblWelcome.Text = "ברוכים הבאים"
                .lblWelcome2.Text = "לתוכנת משפחה"
                .BtnPassword.Text = "התחל"
                .BtnAbout.Text = "אודות"
                .lblEnterPassword.Text = "הקלד סיסמא"

                .lblAbout1.Text = "אודות"
                .lblAbout2.Text = "תוכנת משפחה"
                .BtnLicense.Text = "רישיון"
                .lblVerNumber.Text = "מספר גירסא"
                .lblDeployDate.Text = "תאריך הפצה"

                .lblVerNumberTop.Text = "מספר גירסא"
                .lblDeployDateTop.Text = "תאריך הפצה"

                .BtnEditFamInfo.Text = "עריכת פרטי המשפחה"
                .BtnSaveDragPic.Text = "שמור תמונות"
                .lblVid.Text = "בחר בקטע מהרשימה"

                .TabAction.Text = "פעולות"
                .TabEdit.Text = "עריכה"
                .TabSettings.Text = "הגדרות"
                .TabManage.Text = "ניהול"
                .TabView.Text = "תצוגה"
                .TabApps.Text = "תוכניות"
                .TabApps2.Text = "ייצוא"

                ' Status "Show" gives viewing captions; any other value gives editing captions,
                ' and only then is BtnZogAddPic captioned.
                If Status = "Show" Then

                    .BtnPicFam.Text = "תמונות משפחה"
                    .BtnHistory.Text = "היסטוריה משפחתית"
                    .BtnVideo.Text = "הצג קטעי וידאו"
                    .BtnShow.Text = "תצוגה"

                Else

                    .BtnPicFam.Text = "ערוך תמונות משפחה"
                    .BtnHistory.Text = "עדכן היסטוריה משפחתית"
                    .BtnVideo.Text = "קשר קטעי וידאו"
                    .BtnZogAddPic.Text = "ערוך תמונות לבני הזוג"

                    .BtnShow.Text = "עריכה"

                End If

                ' With no family loaded the wedding-date label and the per-member buttons are left
                ' unchanged.
                If loadedFamId = 0 Then

                Else


                    .lblParentDate.Text = "התחתנו ב: " & m_StrWedDateStr

                    ' Runs at most two passes. For example, cFamNum = 5 gives slots 1 to 5, then
                    ' 21 to 22. cFamNum = 22 exits after the first pass, which already includes 21
                    ' and 22. cFamNum = 0 skips the first pass and runs only 21 to 22.
                    Do

                        If iMax <> 0 Then

                            For i = iMin To iMax

                                If m_StrUsersLoadFamId(i) = 0 Then

                                    ' Long captions are used when fewer than 10 members are shown
                                    ' or for slots above 20. With cFamNum = 12, slots 1 to 12 get
                                    ' the short forms, while slots 21 and 22 still get the long
                                    ' ones.
                                    If (cFamNum < 10) Or (i > 20) Then

                                        arrBtnAddFam(i).Text = "הוסף משפחה"

                                    Else

                                        arrBtnAddFam(i).Text = "משפחה"

                                    End If
                                Else

                                    If (cFamNum < 10) Or (i > 20) Then

                                        arrBtnAddFam(i).Text = "הסר קישור"

                                    Else

                                        arrBtnAddFam(i).Text = "הסר"

                                    End If

                                End If

                                If (cFamNum < 10) Or (i > 20) Then

                                    arrBtnAddInf(i).Text = "עריכת פרטים"

                                    arrBtnAddPic(i).Text = "עריכת תמונות"


                                Else

                                    arrBtnAddInf(i).Text = "פרטים"

                                    arrBtnAddPic(i).Text = "תמונות"


                                End If

                                ' RightToLeft is inherited from the parent in WinForms, so setting
                                ' No keeps these labels left-to-right even when the form was just
                                ' set to right-to-left.
                                arrLbl(i).RightToLeft = RightToLeft.No

                            Next

                            ' The exit test uses iMax, so the loop ends after the 21 to 22 pass,
                            ' or after the first pass if cFamNum is exactly 22.
                            If iMax = 22 Then Exit Do

                        End If

                        ' Every pass that does not exit continues with slots 21 and 22, whatever
                        ' cFamNum was.
                        iMin = 21

                        iMax = 22


                    Loop
                End If

                .lblUsersCache.Text = "לחץ להצגת המשפחה"
                .lblFamilyCache.Text = "לחץ להצגת המשפחה"
                .lblUsersCacheDel.Text = "נקה הסטוריה"
                .lblFamilyCacheDel.Text = "נקה הסטוריה"
                .ChkOnClickGotoFamily.Text = "הצג משפחה"

                .btnHebEvents.Text = "ת. עברי"
                .btnEngEvents.Text = "ת. לועזי"
                .btnMemoryEngEvents.Text = "ת. לועזי"
                .btnMemoryHebEvents.Text = "ת. עברי"
                .BtnEventNext.Text = "הבא"
                .BtnEventPrevios.Text = "הקודם"
                .BtnThisMonth.Text = "נוכחי"

                .lblEventTitleMonth.Text = "חודש"
                .lblEventTitleEvents.Text = "אירוע"
                .lblEventTitleMemory.Text = "אזכרות"

                .BtnExcel.Text = "אקסל"
                .BtnChangeColorMap.Text = "צבע"

            End If

            ' Same layout as the Hebrew branch with English captions; the form direction follows
            ' aLangRtl instead of being forced to right-to-left.
            If aLang = "Eng" Then

                If aLangRtl = True Then

                    .RightToLeft = Windows.Forms.RightToLeft.Yes

                Else

                    .RightToLeft = Windows.Forms.RightToLeft.No

                End If


                ' As in the Hebrew branch, these entries are appended to any already in the list.
                CmbSetView.Items.Add("Text")
                CmbSetView.Items.Add("Icon")
                CmbSetView.Items.Add("Both")

                .BtnShowFamilyList.Text = "Family"
                .BtnShowUsersList.Text = "Relative"

                .lblWelcome.Text = "Welcome to"
                .lblWelcome2.Text = "FamilyBookPro"
                .BtnPassword.Text = "Start"
                .BtnAbout.Text = "About"
                .lblEnterPassword.Text = "Enter Password"

                .lblAbout1.Text = "About"
                .lblAbout2.Text = ""
                .BtnLicense.Text = "License"

                .lblVerNumber.Text = "Version Number"
                .lblDeployDate.Text = "Deploy Date"

                .lblVerNumberTop.Text = "Version Number"
                .lblDeployDateTop.Text = "Deploy Date"

                .BtnEditFamInfo.Text = "Edit Family Info"
                .BtnSaveDragPic.Text = "Save Pictures"
                .lblVid.Text = "Select a Video from List"

                .TabAction.Text = "Actions"
                .TabEdit.Text = "Edit"
                .TabSettings.Text = "Settings"
                .TabManage.Text = "Manage"
                .TabView.Text = "View"
                .TabApps.Text = "Apps"
                .TabApps2.Text = "Export"

                ' In English, BtnVideo gets the same caption in both modes; only BtnPicFam,
                ' BtnHistory and BtnShow differ, and BtnZogAddPic is captioned only when not in
                ' "Show".
                If Status = "Show" Then

                    .BtnPicFam.Text = "Family Pictures"
                    .BtnHistory.Text = "Family History"
                    .BtnVideo.Text = "Link Video"
                    .BtnShow.Text = "Show"

                Else

                    .BtnPicFam.Text = "Edit Family Pictures"
                    .BtnHistory.Text = "Update Family History"
                    .BtnVideo.Text = "Link Video"

                    .BtnZogAddPic.Text = "Edit Couple Pic"

                    .BtnShow.Text = "Edit"

                End If

                ' Same guard as the Hebrew branch: the member captions are only written once a
                ' family is loaded.
                If loadedFamId = 0 Then

                Else


                    .lblParentDate.Text = "Merried In: " & m_StrWedDateStr


                    ' Same two-pass walk as the Hebrew branch: 1 to cFamNum, then 21 to 22,
                    ' exiting once a pass ending at 22 finishes.
                    Do

                        If iMax <> 0 Then

                            For i = iMin To iMax

                                If m_StrUsersLoadFamId(i) = 0 Then

                                    ' Same length rule as above: full captions below 10 members or
                                    ' for slots above 20, short captions otherwise.
                                    If (cFamNum < 10) Or (i > 20) Then

                                        arrBtnAddFam(i).Text = "Add Family"

                                    Else

                                        arrBtnAddFam(i).Text = "Add"

                                    End If
                                Else

                                    If (cFamNum < 10) Or (i > 20) Then

                                        arrBtnAddFam(i).Text = "Remove Link"

                                    Else

                                        arrBtnAddFam(i).Text = "Remove"

                                    End If

                                End If

                                If (cFamNum < 10) Or (i > 20) Then

                                    arrBtnAddInf(i).Text = "Edit Details"

                                    arrBtnAddPic(i).Text = "Edit Pictures"


                                Else

                                    arrBtnAddInf(i).Text = "Details"

                                    arrBtnAddPic(i).Text = "Pictures"

                                End If

                                arrLbl(i).RightToLeft = RightToLeft.No

                            Next

                            ' Ends the Do loop after a pass ending at slot 22; otherwise it runs
                            ' again over slots 21 and 22.
                            If iMax = 22 Then Exit Do

                        End If

                        iMin = 21

                        iMax = 22


                    Loop
                End If

                .lblUsersCache.Text = "Press a Relative to Load"
                .lblFamilyCache.Text = "Press a Family to Load"
                .lblUsersCacheDel.Text = "Clear Cache"
                .lblFamilyCacheDel.Text = "Clear Cache"
                .ChkOnClickGotoFamily.Text = "Show Family"

                .btnHebEvents.Text = "Hebrew Dates"
                .btnEngEvents.Text = "Gregorien Dates"
                .btnMemoryEngEvents.Text = "Gregorien Dates"
                .btnMemoryHebEvents.Text = "Hebrew Dates"
                .BtnEventNext.Text = "Next"
                .BtnEventPrevios.Text = "Previus"
                .BtnThisMonth.Text = "Current"

                .lblEventTitleMonth.Text = "Month"
                .lblEventTitleEvents.Text = "Event"
                .lblEventTitleMemory.Text = "Memorial"


                .BtnExcel.Text = "Excel"
                .BtnChangeColorMap.Text = "Color"

            End If


        End With


    End Sub

End Class
