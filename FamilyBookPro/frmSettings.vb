''' <summary>
''' Settings window that loads the application's stored options into its controls, lets the user
''' edit them, and writes them back to shared globals. Load pauses frmTop, sets captions for the
''' current language, calls GetApplicationInfo and copies the globals into the controls. Most edit
''' handlers call InfoHasChanged, which reveals the Update button. BtnSave_Click copies control
''' state into the globals, applies colour and view changes to frmTop, calls UpdateApplicationInfo
''' and closes. Both Home and Update end in CloseForm, which refreshes frmTop when needed,
''' re-enables its timed actions and disposes this form.
''' </summary>
Public Class frmSettings
    ''' <summary>
    ''' View style chosen in CmbView, held as Full, Big, Seq or Map; on save it is compared with
    ''' SetSize so frmTop's view is refreshed only when the style differs.
    ''' </summary>
    Dim TempSetSize As String
    ''' <summary>
    ''' Raised by BtnShowPassword_Click so that the next txtPassword TextChanged returns early
    ''' instead of marking the form changed and overwriting the password cache.
    ''' </summary>
    Dim showPassword As Boolean
    ''' <summary>
    ''' Tick counter for tmrMessage. Odd counts paint the message red and even counts paint it
    ''' black; at 11 the message is cleared and the timer stops.
    ''' </summary>
    Dim snia As Integer
    ''' <summary>
    ''' Pending colour as an ARGB integer, seeded from ColorSelectInt at load. A value of 0 means
    ''' the reset button was used, so the default colour is restored on save.
    ''' </summary>
    Dim ColorSelectIntCahnge As Integer
    ''' <summary>
    ''' Raised when Update applies a colour change, so CloseForm refreshes frmTop even when the
    ''' language did not change.
    ''' </summary>
    Dim colorIsChnaged As Boolean

    Private Sub BtnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHome.Click
        'set family at start up
        StartFamId = lblFamId.Text
        StartFamName = lblFamName.Text
        'set display language
        'if RTL or LTR changed then show
        If SetaLang <> aLang Or aLangRtl <> SetaLangRtl Then
            If SetaLang <> aLang Then
                aLang = SetaLang
            End If
            If aLangRtl <> SetaLangRtl Then
                aLangRtl = SetaLangRtl
            End If
        End If
        ColorSelectIntCahnge = 0
        CloseForm()
    End Sub
    ''' <summary>
    ''' Shared exit path. RefreshFrmTopLang is called only when the language or direction differs
    ''' from the saved one, or when a colour was applied. SetaLang and SetaLangRtl are copied into
    ''' the live aLang and aLangRtl first, so the refresh sees the new values.
    ''' </summary>
    Private Sub CloseForm()
        'restore language if removed 
        If SetaLang <> aLang Or aLangRtl <> SetaLangRtl Or colorIsChnaged Then
            If SetaLang <> aLang Then
                aLang = SetaLang
            End If
            If aLangRtl <> SetaLangRtl Then
                aLangRtl = SetaLangRtl
            End If
            'restore state
            frmTop.RefreshFrmTopLang()
        End If
        'restore functions on top form
        frmTop.TmrActionEnable()
        Me.Close()
        Me.Dispose()
        ' frmTop is brought forward only after this form is closed and disposed, so that it takes
        ' the foreground.
        frmTop.BringToFront()
    End Sub
    Private Sub tmrMessageStop()
        ' Clears the warning, zeroes the tick count and disables the timer. InfoHasChanged calls
        ' this, so a pending warning disappears as soon as the user edits something.
        lblMessage.Text = ""
        snia = 0
        tmrMessage.Interval = 100
        tmrMessage.Enabled = False
    End Sub
    Private Sub tmrMessageShow()
        ' Shows msgStr, which the caller must set first, and restarts the count at 0 with
        ' one-second ticks, so the blink sequence lasts about ten seconds.
        tmrMessage.Interval = 1000
        tmrMessage.Enabled = True
        snia = 0
        lblMessage.Text = msgStr
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' True when the typed password differs from adminPassword. It must be computed before
        ' adminPassword is overwritten below, and it decides whether the new password is announced
        ' after saving.
        Dim pass As Boolean
        'set hebrew date
        If ChkShowHebrewDates.Checked Then
            ShowHebDates = "True"
            ShowHebOptions()
        Else
            ShowHebDates = "False"
            HideHebOptions()
        End If

        ' DateSyntaxInt is rewritten only when the checked radio button does not already match it.
        ' Example: with DateSyntaxInt 2 and RbtnEngStartEnd checked, the third test is false and
        ' nothing changes; with RbtnHebYear checked instead, all six tests pass and the value
        ' becomes 4. Codes 0 to 5 are English full, year and start-end, then Hebrew full, year and
        ' start-end.
        If Not (RbtnEngFull.Checked And DateSyntaxInt = 0) Then
            If Not (RbtnEngYear.Checked And DateSyntaxInt = 1) Then
                If Not (RbtnEngStartEnd.Checked And DateSyntaxInt = 2) Then
                    If Not (RbtnHebFull.Checked And DateSyntaxInt = 3) Then
                        If Not (RbtnHebYear.Checked And DateSyntaxInt = 4) Then
                            If Not (RbtnHebStartEnd.Checked And DateSyntaxInt = 5) Then
                                'set this syntax
                                'then show in list
                                If RbtnEngFull.Checked Then
                                    DateSyntaxInt = 0
                                End If
                                If RbtnEngYear.Checked Then
                                    DateSyntaxInt = 1
                                End If
                                If RbtnEngStartEnd.Checked Then
                                    DateSyntaxInt = 2
                                End If
                                If RbtnHebFull.Checked Then
                                    DateSyntaxInt = 3
                                End If
                                If RbtnHebYear.Checked Then
                                    DateSyntaxInt = 4
                                End If
                                If RbtnHebStartEnd.Checked Then
                                    DateSyntaxInt = 5
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        End If

        'repaint date
        If loadedFamId <> 0 Then
            'Show date formated
            frmTop.ChangeDateFormatViewFirst()
        End If

        ' CmbView may hold either the Hebrew or the English caption, so each style accepts both.
        ' Text that matches none of them leaves TempSetSize as CmbView_SelectedIndexChanged last
        ' set it.
        If CmbView.Text = "מלא" Or CmbView.Text = "Full" Then
            TempSetSize = "Full"
        End If

        If CmbView.Text = "גדול" Or CmbView.Text = "Big" Then
            TempSetSize = "Big"
        End If
        If CmbView.Text = "רציף" Or CmbView.Text = "Seq" Then
            TempSetSize = "Seq"
        End If
        If CmbView.Text = "מפה" Or CmbView.Text = "Map" Then
            TempSetSize = "Map"
        End If

        ' RefreshViewSize runs only on a real change. For example, SetSize Big with Map chosen
        ' triggers it, while Big with Big does not.
        If SetSize <> TempSetSize Then
            SetSize = TempSetSize
            frmTop.RefreshViewSize()
        End If

        '""" set Pic 
        If ChkShowUserBigPic.Checked Then
            UserBigPic = "True"
        Else
            UserBigPic = "False"
        End If
        '""" set ChangeUserPic

        If chkChangeUserPicTimer.Checked Then
            ChangeUserPic = "True"
        Else
            ChangeUserPic = "False"
        End If

        'set lang 
        If RbtnEng.Checked Then
            SetaLang = "Eng"
            SetaLangRtl = True
        End If
        If RbtnHeb.Checked Then
            SetaLang = "Heb"
            SetaLangRtl = True
        End If
        If RbtnEngRTL.Checked Then
            SetaLang = "Eng"
            SetaLangRtl = False
        End If
        'set password
        If adminPassword <> LblPasswordCache.Text Then 'if pass word changed then show
            pass = True
        Else
            pass = False
        End If
        ' LblPasswordCache holds the last typed password, which txtPassword_TextChanged keeps in
        ' sync.
        adminPassword = LblPasswordCache.Text


        'set music
        'set playMusic
        If ChkPlayMusic.Checked Then
            playMusic = True
        Else
            playMusic = False
        End If
        'set DefMusicPlay
        If (Not LblDefMusic.Text = "טרם הוגדר") And (Not LblDefMusic.Text = "Not Set Yet") And LblDefMusic.Text <> "" Then
            DefMusicPlay = LblDefMusic.Text
        Else
            DefMusicPlay = "Non"
        End If
        'set music volume
        MusicVolume = CmbVolume.Text
        frmTop.TrackBar1.Value = MusicVolume

        ' Applied only when the pending colour differs from the current one. A value of 0 restores
        ' the default through DefColor, and any other value becomes both ColorSelectInt and
        ' ColorSelectIntSet. This form is then recoloured, and colorIsChnaged tells CloseForm to
        ' refresh frmTop.
        If ColorSelectIntCahnge <> ColorSelectInt Then
            If ColorSelectIntCahnge = 0 Then
                DefColor()
            Else
                ColorSelectInt = ColorSelectIntCahnge
                ColorSelectIntSet = ColorSelectIntCahnge
            End If
            colorIsChnaged = True
            setColor()
        End If
        'then update the table
        UpdateApplicationInfo()
        System.Windows.Forms.Application.DoEvents()
        'show password
        If pass Then
            ' The new password is announced in the current aLang, not in the SetaLang just chosen.
            ' Only Heb and Eng produce a message.
            If aLang = "Heb" Then
                MsgBox("סיסמתך היא " & adminPassword & " דאג לזכור אותה")
            End If
            If aLang = "Eng" Then
                MsgBox("Your Password Is " & adminPassword & " Please Remember It")

            End If
        End If

        CloseForm()
    End Sub

    ''' <summary>
    ''' Sets every caption for aLang. Only Heb and Eng are handled, so any other value leaves the
    ''' designer captions in place. ShowSysInf later replaces some of these captions, for example
    ''' when a startup family or start music exists.
    ''' </summary>
    Private Sub SetFormLang()
        'Display in hebrew
        If aLang = "Heb" Then
            Me.Text = "הגדרות"
            BtnHome.Text = "בית"
            LblShowHebrewDates.Text = "הצגת תאריכים עבריים"
            ChkShowHebrewDates.Text = "הצג תאריכים עבריים"
            lblShowDates.Text = "מבנה הצגת תאריך בהצגת משפחה"
            lblLang.Text = "קבע את השפה שתוצג בכל הפעלה"
            LblSizeView.Text = "קבע את סגנון החלון שיופעל בתצוגת משפחה"
            LblChooseStartupFam.Text = "קבע משפחה שתוצג ראשונה בכל הפעלה"
            BtnChooseStartupFam.Text = "חפש"

            LblPictures.Text = "הגדרת הצגת תמונות"
            lblSetFamilyPicTiming.Text = "קבע כל כמה שניות להחליף בין תמונות המשפחה"
            ChkShowUsersPicInFam.Text = "הצג גם תמונות של בני המשפחה בתמונות משפחה"
            ChkShowUserBigPic.Text = "הצג תמונה גדולה בריחוף על בן משפחה"
            chkChangeUserPicTimer.Text = "תזמן החלפת תמונות בני המשפחה"

            lblPassword.Text = "החלף סיסמא"
            BtnShowPassword.Text = "הצג סיסמא"
            'date format
            RbtnEngFull.Text = "לועזי = תאריך לידה לועזי מלא = 07/05/2014"
            RbtnEngYear.Text = "לועזי = שנת לידה בלבד = 2014"
            RbtnEngStartEnd.Text = "לועזי = תאריך לידה מלא, ואם נפטר שנת לידה ושנת פטירה"
            RbtnHebFull.Text = "עברי = תאריך לידה עברי מלא = ח' באייר תשע'ד"
            RbtnHebYear.Text = "עברי = שנת לידה בלבד = תשע'ד"
            RbtnHebStartEnd.Text = "עברי = תאריך לידה עברי מלא ואם נפטר שנת לידה ושנת פטירה"

            LblMusicCaegory.Text = "הגדרת מוסיקת רקע"
            BtnMusicFolderShow.Text = "לחץ להצגת ספריית המוסיקה"
            BtnDefMusic.Text = "בחר מוסיקת פתיחה"
            ' BtnSave_Click also recognises this placeholder as meaning no start music.
            LblDefMusic.Text = "טרם הוגדר"
            ChkPlayMusic.Text = "נגן מוסיקה בהפעלת התוכנה"
            LblVolume.Text = "עוצמה"
            lblRemoveStartFam.Text = "הסר"

            BtnSave.Text = "עדכן"
            RbtnHeb.Text = "עברית"
        End If

        'Displau in English
        If aLang = "Eng" Then
            Me.Text = "Settings"
            BtnHome.Text = "Home"
            LblShowHebrewDates.Text = "Show Hebrew Dates"
            ChkShowHebrewDates.Text = "Show Hebrew Dates"
            lblShowDates.Text = "Date Format In Family View"
            lblLang.Text = "Set the Application Language"
            LblSizeView.Text = "Set the Screen Style In Family View"
            LblChooseStartupFam.Text = "Default Family at StartUp"
            BtnChooseStartupFam.Text = "Search"
            LblPictures.Text = "Picture View Settings"
            lblSetFamilyPicTiming.Text = "Set Pictures Interval In Family View - In Seconds"
            ChkShowUsersPicInFam.Text = "Show Relatives Pictures in Family Pictures"
            ChkShowUserBigPic.Text = "Show Relatives Big Pic on MouseMove"
            chkChangeUserPicTimer.Text = "Replace Realtives Pictures By Time"
            lblPassword.Text = "Change Password"
            BtnShowPassword.Text = "Show Password"
            RbtnEngFull.Text = "Gregorian = Full Gregorian Birth Date = 07/05/2014"
            RbtnEngYear.Text = "Gregorian = Show Only Birth Year = 2014"
            RbtnEngStartEnd.Text = "Gregorian = Full birth Date but if Passed away then Years Only"
            RbtnHebFull.Text = "Hebrew = Full Hebrew Birth Date = ח' באייר תשע'ד"
            RbtnHebYear.Text = "Hebrew = Show Only Birth Year = תשע'ד"
            RbtnHebStartEnd.Text = "Hebrew = Full birth Date but if Passed away then Years Only"
            LblMusicCaegory.Text = "Background Music Set"
            BtnMusicFolderShow.Text = "Click to Show Sound Folder"
            BtnDefMusic.Text = "Choose Start Music"
            LblDefMusic.Text = "Not Set Yet"
            ChkPlayMusic.Text = "Play Music"
            LblVolume.Text = "Volume"
            lblRemoveStartFam.Text = "Del"
            BtnSave.Text = "Update"
            RbtnHeb.Text = "Hebrew"
        End If
    End Sub

    ''' <summary>
    ''' Order matters: frmTop is paused and the captions are set, then GetApplicationInfo fills the
    ''' globals before ShowSysInf copies them into the controls.
    ''' </summary>
    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'stop the movments
        frmTop.StopAllFrmTopAction()
        'set laang
        SetFormLang()
        'set size
        Me.Height = hSize
        Me.Top = tSize
        Me.Width = wSize
        Me.Left = lSize
        'load sys inf
        LoadSysInf()
        'show the live syst inf
        ShowSysInf()
        ' The pending colour starts equal to the current colour, so saving without picking a
        ' colour changes nothing.
        ColorSelectIntCahnge = ColorSelectInt
        If ColorSelectInt = 0 Then
            BtnResetColor.Visible = False
        End If
        ' Filling the controls in ShowSysInf can fire their change handlers, which call
        ' InfoHasChanged and show Update. Hiding the button last means it appears only after a
        ' user edit.
        BtnSave.Visible = False
    End Sub
    Private Sub LoadSysInf()
        ' Loads the stored settings into the shared globals through GetApplicationInfo.
        GetApplicationInfo()
    End Sub
    ''' <summary>
    ''' Copies each global into its control. String flags are compared with True, and any other
    ''' value counts as off.
    ''' </summary>
    Private Sub ShowSysInf()
        '""" show hebrewDate
        If ShowHebDates = "True" Then
            ChkShowHebrewDates.Checked = True
            ShowHebOptions()
        Else
            ChkShowHebrewDates.Checked = False
            HideHebOptions()
        End If
        '""" set family Pic show


        If ShowUserPicInFam = "True" Then
            ChkShowUsersPicInFam.Checked = True
        Else
            ChkShowUsersPicInFam.Checked = False
        End If
        '""" set Pic 
        If UserBigPic = "True" Then
            ChkShowUserBigPic.Checked = True
        Else
            ChkShowUserBigPic.Checked = False
        End If
        '""" set ChangeUserPic

        If ChangeUserPic = "True" Then
            chkChangeUserPicTimer.Checked = True
        Else
            chkChangeUserPicTimer.Checked = False
        End If
        'show family at start up
        lblFamId.Text = StartFamId
        lblFamName.Text = StartFamName
        LblStartFamName.Text = StartFamName
        'if family at start up <> 0 then
        If StartFamId <> 0 Then
            'show remove button
            If aLang = "Heb" Then
                LblChooseStartupFam.Text = "שנה משפחה שתוצג ראשונה בכל הפעלה"
                BtnChooseStartupFam.Text = "החלף"
            End If
            If aLang = "Eng" Then
                LblChooseStartupFam.Text = "Change Family at StartUp"
                BtnChooseStartupFam.Text = "Change"
            End If
            lblRemoveStartFam.Visible = True
            BtnDelStartFam.Visible = True
        End If
        'show Language
        If SetaLang = "Heb" Then
            RbtnHeb.Checked = True
            RbtnEng.Checked = False
            RbtnEngRTL.Checked = False
        End If
        If SetaLang = "Eng" And aLangRtl = True Then
            RbtnHeb.Checked = False
            RbtnEng.Checked = True
            RbtnEngRTL.Checked = False
        End If
        If SetaLang = "Eng" And aLangRtl = False Then
            RbtnHeb.Checked = False
            RbtnEng.Checked = False
            RbtnEngRTL.Checked = True
        End If
        ' DateSyntaxInt 0 to 5 selects the matching radio button. For a value outside that range,
        ' none of these lines checks a button.
        If DateSyntaxInt = 0 Then
            RbtnEngFull.Checked = True
        End If
        If DateSyntaxInt = 1 Then
            RbtnEngYear.Checked = True
        End If
        If DateSyntaxInt = 2 Then
            RbtnEngStartEnd.Checked = True
        End If
        If DateSyntaxInt = 3 Then
            RbtnHebFull.Checked = True
        End If
        If DateSyntaxInt = 4 Then
            RbtnHebYear.Checked = True
        End If
        If DateSyntaxInt = 5 Then
            RbtnHebStartEnd.Checked = True
        End If
        'show password
        txtPassword.Text = Format(adminPassword, "******")
        LblPasswordCache.Text = adminPassword
        'show frmamily size view
        If aLang = "Heb" Then
            If SetSize = "Full" Then
                CmbView.Text = "מלא"
            End If
            If SetSize = "Big" Then
                CmbView.Text = "גדול"
            End If
            If SetSize = "Seq" Then
                CmbView.Text = "רציף"
            End If
            If SetSize = "Map" Then
                CmbView.Text = "מפה"
            End If
            CmbView.Items.Add("מלא")
            CmbView.Items.Add("גדול")
            CmbView.Items.Add("רציף")
            CmbView.Items.Add("מפה")
        End If
        If aLang = "Eng" Then
            CmbView.Text = SetSize

            CmbView.Items.Add("Full")
            CmbView.Items.Add("Big")
            CmbView.Items.Add("Seq")
            CmbView.Items.Add("Map")
        End If
        'Show PicTiming
        CmbPicTiming.Text = PicTiming
        ' Picture timing offers 1 to 10, and volume offers 0 to 10.
        For i = 1 To 10
            CmbPicTiming.Items.Add(i)
        Next
        For i = 0 To 10
            'adding the volume
            CmbVolume.Items.Add(i)
        Next

        ' The volume box is enabled only while music playing is on, the same rule that
        ' ChkPlayMusic_CheckedChanged keeps.
        If playMusic = True Then
            ChkPlayMusic.Checked = True
            CmbVolume.Enabled = True
        Else
            ChkPlayMusic.Checked = False
            CmbVolume.Enabled = False
        End If
        If DefMusicPlay = "Non" Then
            LblDefMusic.Text = ""
        Else
            LblDefMusic.Text = DefMusicPlay
        End If


        CmbVolume.Text = MusicVolume

        If DefMusicPlay <> "Non" Then
            If aLang = "Heb" Then
                BtnDefMusic.Text = "החלף מוסיקת פתיחה"
            End If
            If aLang = "Eng" Then
                BtnDefMusic.Text = "Change Start Music"
            End If
        End If
        ' At this fixed colour value, the reset button and the swatch are hidden. Otherwise the
        ' swatch shows ColorSelectIntSet.
        If ColorSelectInt = "-16728065" Then
            BtnResetColor.Visible = False
            LblColorChoose.Visible = False
        Else
            LblColorChoose.BackColor = Color.FromArgb(ColorSelectIntSet)
            BtnResetColor.Visible = True
            LblColorChoose.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Recolours the controls on each paint when a custom colour is set. With 0, the designer
    ''' colours stay.
    ''' </summary>
    Private Sub frmSettings_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If ColorSelectInt <> 0 Then
            setColor()
        End If
    End Sub
    ''' <summary>
    ''' The buttons take the main colour, while the top and control panels take the separate High
    ''' and Low values.
    ''' </summary>
    Private Sub setColor()
        BtnHome.BackColor = Color.FromArgb(ColorSelectInt)
        BtnChooseStartupFam.BackColor = Color.FromArgb(ColorSelectInt)
        BtnShowPassword.BackColor = Color.FromArgb(ColorSelectInt)
        BtnSave.BackColor = Color.FromArgb(ColorSelectInt)
        BtnMusicFolderShow.BackColor = Color.FromArgb(ColorSelectInt)
        BtnDefMusic.BackColor = Color.FromArgb(ColorSelectInt)
        BtnResetColor.BackColor = Color.FromArgb(ColorSelectInt)
        BtnSetColor.BackColor = Color.FromArgb(ColorSelectInt)
        TlpTop.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpControl.BackColor = Color.FromArgb(ColorSelectIntLow)
    End Sub
    Private Sub frmSettings_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    Private Sub PnlSetFamilyPicTiming_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Private Sub lblShowDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblShowDates.Click
    End Sub

    ''' <summary>
    ''' Like CmbPicTiming, this option writes its global immediately instead of waiting for
    ''' BtnSave_Click, so the value holds even if the form closes through Home.
    ''' </summary>
    Private Sub ChkShowUsersPicInFam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkShowUsersPicInFam.CheckedChanged
        Call InfoHasChanged()
        'change global varaible to be saved
        If ChkShowUsersPicInFam.Checked Then
            ShowUserPicInFam = "True"
        Else
            ShowUserPicInFam = "False"
        End If
    End Sub

    Private Sub TlpTop_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpTop.Paint

    End Sub

    ''' <summary>
    ''' The first TextChanged after the show-password button is ignored, because revealing the
    ''' password writes adminPassword into the box. Every other edit is copied into
    ''' LblPasswordCache.
    ''' </summary>
    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        If showPassword = True Then
            showPassword = False
            Exit Sub
        End If
        Call InfoHasChanged()
        LblPasswordCache.Text = txtPassword.Text
    End Sub
    Private Sub txtSetFamilyPicTiming_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call InfoHasChanged()
    End Sub

    Private Sub RbtnHebStartEnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnHebStartEnd.CheckedChanged
        Call InfoHasChanged()
    End Sub
    ''' <summary>
    ''' Central change hook: it shows Update and clears any warning that is still blinking.
    ''' </summary>
    Private Sub InfoHasChanged()
        BtnSave.Visible = True
        Call tmrMessageStop()
    End Sub

    Private Sub RbtnEng_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnEng.CheckedChanged
        Call InfoHasChanged()
    End Sub

    Private Sub RbtnHeb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnHeb.CheckedChanged
        Call InfoHasChanged()
    End Sub

    ''' <summary>
    ''' FormFocusList tells Frmlist which list to offer. Frmlist is shown modally, so this method
    ''' resumes only after it closes. Its title ends up as the English text, since that is assigned
    ''' last.
    ''' </summary>
    Private Sub BtnChooseStartupFam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChooseStartupFam.Click
        Call InfoHasChanged()
        FormFocusList = "DefFamilyList"
        With Frmlist
            .Text = "בחר במשפחה שתוצג ישר בכל הפעלה"
            .Text = "Select a Family to Show in StartUp"
            If aLang = "Heb" Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            End If
            If aLang = "Eng" Then
                .RightToLeft = Windows.Forms.RightToLeft.No
            End If
            .ShowDialog()
        End With
    End Sub

    Private Sub RbtnHebFull_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnHebFull.CheckedChanged
        Call InfoHasChanged()
    End Sub

    Private Sub RbtnEngStartEnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnEngStartEnd.CheckedChanged
        Call InfoHasChanged()
    End Sub

    Private Sub RbtnEngYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnEngYear.CheckedChanged
        Call InfoHasChanged()
    End Sub

    Private Sub RbtnEngFull_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnEngFull.CheckedChanged
        Call InfoHasChanged()
    End Sub
    ''' <summary>
    ''' The index order matches the items added in ShowSysInf, so either language yields the same
    ''' code. Index -1 leaves TempSetSize unchanged.
    ''' </summary>
    Private Sub CmbView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbView.SelectedIndexChanged
        Call InfoHasChanged()
        If CmbView.SelectedIndex = 0 Then
            TempSetSize = "Full"
        End If
        If CmbView.SelectedIndex = 1 Then
            TempSetSize = "Big"
        End If
        If CmbView.SelectedIndex = 2 Then
            TempSetSize = "Seq"
        End If
        If CmbView.SelectedIndex = 3 Then
            TempSetSize = "Map"
        End If
    End Sub
    ''' <summary>
    ''' Toggles masking. With no mask character the box is masked again; with an asterisk it is
    ''' unmasked and filled with adminPassword. showPassword is raised first so that the resulting
    ''' TextChanged is ignored.
    ''' </summary>
    Private Sub BtnShowPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowPassword.Click
        showPassword = True
        If txtPassword.PasswordChar = ChrW(0) Then
            'change the text box for password to be able to read
            txtPassword.PasswordChar = "*"
            'change the button text
            If aLang = "Heb" Then
                Me.BtnShowPassword.Text = "הצג סיסמא"
            End If
            If aLang = "Eng" Then
                Me.BtnShowPassword.Text = "Show Password"
            End If
        ElseIf txtPassword.PasswordChar = "*" Then
            txtPassword.PasswordChar = ChrW(0)
            txtPassword.Text = adminPassword

            'change the button text
            If aLang = "Heb" Then
                Me.BtnShowPassword.Text = "הסתר סיסמא"
            End If
            If aLang = "Eng" Then
                Me.BtnShowPassword.Text = "Hide Password"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hebrew dates cannot be switched off while a Hebrew format is selected: the box is forced
    ''' back on and a warning blinks. Forcing it on re-enters this handler once, which repeats the
    ''' warning. The inner set raises no further event because the value no longer changes.
    ''' </summary>
    Private Sub ChkShowHebrewDates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkShowHebrewDates.CheckedChanged
        If RbtnHebYear.Checked Or RbtnHebFull.Checked Or RbtnHebStartEnd.Checked Then
            ChkShowHebrewDates.Checked = True
            If aLang = "Heb" Then
                msgStr = "הסר קודם את פורמט העברית"
            End If
            If aLang = "Eng" Then
                msgStr = "Remove the Hebrew Format First"
            End If
            Call tmrMessageShow()
        Else
            If ChkShowHebrewDates.Checked Then
                Call ShowHebOptions()
            Else
                Call HideHebOptions()
            End If
            InfoHasChanged()
        End If

    End Sub
    Private Sub HideHebOptions()
        'Hide Hebrew Date 
        'Hide hebday Option
        RbtnHebFull.Visible = False
        RbtnHebStartEnd.Visible = False
        RbtnHebYear.Visible = False
    End Sub
    Private Sub ShowHebOptions()
        'show Hebrew option
        RbtnHebFull.Visible = True
        RbtnHebStartEnd.Visible = True
        RbtnHebYear.Visible = True
    End Sub

    Private Sub ChkShowHebrewDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkShowHebrewDates.Click
    End Sub
    Private Sub ChkShowHebrewDates_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkShowHebrewDates.TextChanged

    End Sub

    Private Sub TlpShowDates_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpShowDates.Paint

    End Sub

    Private Sub LblChooseStartupFam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblChooseStartupFam.Click

    End Sub

    Private Sub LblStartFamName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblStartFamName.Click

    End Sub


    Private Sub LblSizeView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblSizeView.Click

    End Sub

    ''' <summary>
    ''' Clears the startup family globals at once, hides the remove controls and restores the search
    ''' captions. This mirrors the non-zero branch in ShowSysInf.
    ''' </summary>
    Private Sub BtnDelStartFam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelStartFam.Click
        LblStartFamName.Text = ""
        StartFamId = 0
        StartFamName = ""
        BtnDelStartFam.Visible = False
        lblRemoveStartFam.Visible = False
        Call InfoHasChanged()
        If aLang = "Heb" Then
            LblChooseStartupFam.Text = "קבע משפחה שתוצג ראשונה בכל הפעלה"
            BtnChooseStartupFam.Text = "חפש"
        End If
        If aLang = "Eng" Then
            LblChooseStartupFam.Text = "Default Family at StartUp"
            BtnChooseStartupFam.Text = "Search"
        End If

    End Sub

    ''' <summary>
    ''' Writes PicTiming from the box text immediately, before Update is pressed.
    ''' </summary>
    Private Sub CmbPicTiming_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPicTiming.SelectedIndexChanged
        PicTiming = CmbPicTiming.Text
        Call InfoHasChanged()
    End Sub
    Private Sub ChkShowUserBigPic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkShowUserBigPic.CheckedChanged
        Call InfoHasChanged()
    End Sub

    ''' <summary>
    ''' Each one-second tick advances snia, with odd counts red and even counts black, so the
    ''' message blinks five times. The eleventh tick clears it through tmrMessageStop, which resets
    ''' snia to 0, so no colour branch matches afterwards.
    ''' </summary>
    Private Sub tmrMessage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMessage.Tick
        snia = snia + 1
        If snia >= 11 Then
            tmrMessageStop()
        End If
        lblMessage.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)

        If snia = 1 Then 'red
            lblMessage.ForeColor = Color.Red
        End If
        If snia = 2 Then 'black
            lblMessage.ForeColor = Color.Black
        End If
        If snia = 3 Then 'red
            lblMessage.ForeColor = Color.Red
        End If
        If snia = 4 Then 'black
            lblMessage.ForeColor = Color.Black
        End If
        If snia = 5 Then 'red
            lblMessage.ForeColor = Color.Red
        End If
        If snia = 6 Then 'black
            lblMessage.ForeColor = Color.Black
        End If
        If snia = 7 Then
            lblMessage.ForeColor = Color.Red
        End If
        If snia = 8 Then
            lblMessage.ForeColor = Color.Black
        End If
        If snia = 9 Then
            lblMessage.ForeColor = Color.Red
        End If
        If snia = 10 Then
            lblMessage.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' The start music choice and the volume are available only while playing is on.
    ''' </summary>
    Private Sub ChkPlayMusic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPlayMusic.CheckedChanged
        Call InfoHasChanged()
        If ChkPlayMusic.Checked Then
            'enable default music option
            Call ShowDefMusicOptions()
            CmbVolume.Enabled = True
        Else
            'disable default music option

            Call HideDefMusicOptions()
            CmbVolume.Enabled = False


        End If
    End Sub

    Private Sub ShowDefMusicOptions()
        LblDefMusic.Visible = True
        BtnDefMusic.Visible = True
    End Sub
    Private Sub HideDefMusicOptions()
        LblDefMusic.Visible = False
        BtnDefMusic.Visible = False
    End Sub

    Private Sub BtnMusicFolderShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMusicFolderShow.Click
        ' Opens Windows Explorer on the sound folder, passing the path through ShellPath first.
        System.Diagnostics.Process.Start("explorer.exe", ShellPath(FBMp3FolderLocation))
    End Sub


    Private Sub BtnDefMusic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDefMusic.Click
        With opnfiles
            .InitialDirectory = FBMp3FolderLocation
            .Title = "Open Sound Folder"
            .Filter = "Sound Files(*.mp3;*.wma)|*.mp3;*.wma;"
            .Title = "Mp3 and Wma Files"

            .ShowDialog()
        End With
        ' Only an existing file updates the label, and only its name without the folder is kept. A
        ' cancelled dialog leaves the label as it was but still shows Update.
        Dim ff As String = opnfiles.FileName

        If System.IO.File.Exists(ff) Then
            Dim fn As String = Microsoft.VisualBasic.FileIO.FileSystem.GetFileInfo(ff).Name
            LblDefMusic.Text = fn
        End If
        Call InfoHasChanged()
    End Sub

    Private Sub CmbVolume_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbVolume.SelectedIndexChanged
        Call InfoHasChanged()
    End Sub

    Private Sub LblDefMusic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblDefMusic.Click

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnEngRTL.CheckedChanged
        Call InfoHasChanged()
    End Sub

    ''' <summary>
    ''' Cancel leaves everything untouched. Otherwise the swatch shows the chosen colour, and its
    ''' ARGB value becomes the pending colour, which is applied only on Update.
    ''' </summary>
    Private Sub BtnSetColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetColor.Click
        'set color
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        LblColorChoose.BackColor = ColorDialog1.Color
        colorPicFromDialog = ColorDialog1.Color
        ColorSelectIntCahnge = colorPicFromDialog.ToArgb
        Call SetColorHighLow()
        Call InfoHasChanged()
    End Sub

    ''' <summary>
    ''' Marks a reset. A pending colour of 0 makes BtnSave_Click call DefColor, and the swatch shows
    ''' light sky blue in the meantime.
    ''' </summary>
    Private Sub BtnResetColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnResetColor.Click
        'set color
        ColorSelectIntCahnge = 0
        LblColorChoose.BackColor = Color.LightSkyBlue
        Call InfoHasChanged()
    End Sub

End Class
