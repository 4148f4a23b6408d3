' Shows one family member's details, either read-only or with edit controls, depending on the
' FormFocusUserInfShow mode string. On load the chosen id is copied and loadUserInfo is called
' before any label reads the shared u_Str values. Captions are then set for the Hebrew or English
' interface, and every field is pushed into the labels. ShowUserInfo must run after SetFormLang
' because it overwrites some Hebrew captions with gendered forms. Each date goes through the
' shared CheckUdates routine, and in edit mode RefreshView compares Gregorian and Hebrew dates to
' pick which conversion buttons to offer and to flag mismatches; closing hands control back to
' frmTop.
Partial Public Class FrmUserInf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the person chosen by the caller (FamUserIdEdit) and shows it in the mode set in
    ''' FormFocusUserInfShow. Edits count only after the loaded values are in place.
    ''' </summary>
    Private Sub FrmUserInf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        u_StrUserId = FamUserIdEdit
        loadUserInfo()
        SetFormLang()
        ShowUserInfo()
        ' The info panel is shown only in the "EditUserInfo" mode; any other mode string,
        ' including "ShowUserInfo", hides it.
        tPnlInfo.Visible = FormFocusUserInfShow = "EditUserInfo"
        If ColorSelectInt Then setColor()
        ' Set after setColor as well, so colour changes made during loading are not counted as
        ' edits either.
        checkIfChange = True
    End Sub

#Region "Change Lang"
    Private Sub SetFormLang()
        ' Only "Heb" and "Eng" are handled; any other aLang value leaves the designer captions
        ' unchanged.
        If aLang = "Heb" Then
            BtnHome.Text = "בית"
            BtnSaveOrEdit.Text = "עדכון"
            lblFNameT.Text = "שם פרטי"
            lblMNameT.Text = "שם אמצעי"
            LblONameT.Text = "שם קודם"
            LblFatherNameT.Text = "שם האב"
            LblMotherNameT.Text = "שם האם"
            LblFamilyNameT.Text = "שם המשפחה"
            LblOldFamilyNameT.Text = "שם נעורים"
            lblDateT.Text = "ת. הולדת"
            lblBritT.Text = "ת. ברית/ה"
            lblBarT.Text = "ת. בר/ת"
            lblHebDateT.Text = "ת.ל. עברי"
            lblEndDateT.Text = "ת. סוף"
            lblEndDateHebT.Text = "סוף עברי"
            ChkDie.Text = "נפטר/ה"
            BtnEndInfo.Text = "מידע נוסף"
            lblAddressT.Text = "כתובת"
            lblEmailT.Text = "אימייל"
            lblPhoneT.Text = "טלפון"
            RBtnBen.Text = "זכר"
            RBtnBat.Text = "נקבה"
            lblUserInf.Text = "מידע"

            ' The Hebrew date hints follow the day/month order in DateStrFormatM: "m" and "my" put
            ' the day first, "s" and "sy" put the month first, and any other value leaves the
            ' hints as they were. A leading 00 marks a missing part.
            If DateStrFormatM = "m" Or DateStrFormatM = "my" Then
                lblEngDateExample1.Text = "מלא: dd/MM/1998"
                lblEngDateExample2.Text = "חסר: 00/MM/1998"
                lblEngDateExample3.Text = "שנה: 00/00/1998"
            End If

            If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then
                lblEngDateExample1.Text = "מלא: MM/dd/1998"
                lblEngDateExample2.Text = "חסר: 00/dd/1998"
                lblEngDateExample3.Text = "שנה: 00/00/1998"
            End If

        End If

        If aLang = "Eng" Then
            BtnSaveOrEdit.Text = "Update"
            BtnHome.Text = "Home"
            lblFNameT.Text = "First Name"
            lblMNameT.Text = "Middle Name"
            LblONameT.Text = "Old Name"
            LblFatherNameT.Text = "Father Name"
            LblMotherNameT.Text = "Mother Name"
            LblFamilyNameT.Text = "Family Name"
            LblOldFamilyNameT.Text = "Maiden Name"
            lblDateT.Text = "Birth Date"
            lblBritT.Text = "Brit Date"
            lblBarT.Text = "Bar Date"
            lblHebDateT.Text = "Hebrew Date"
            lblEndDateT.Text = "End Date"
            lblEndDateHebT.Text = "Hebrew End"
            ChkDie.Text = "Died"
            BtnEndInfo.Text = "More Info"
            lblAddressT.Text = "Address"
            lblEmailT.Text = "E-mail"
            lblPhoneT.Text = "Phone"
            RBtnBen.Text = "Male"
            RBtnBat.Text = "Female"
            lblUserInf.Text = "Information"
            ' The English hints are fixed and do not depend on DateStrFormatM.
            lblEngDateExample1.Text = "Full: 05/08/1998"
            lblEngDateExample2.Text = "Part: 00/08/1998"
            lblEngDateExample3.Text = "Year: 00/00/1998"
        End If
    End Sub
#End Region

#Region "Show Top Info"
    Private Sub ShowUserInfo()
        Dim Displayeddates As String = ""
        lblFName.Text = u_StrFName
        lblMName.Text = u_StrMName
        LblOName.Text = u_StrOName
        LblFamilyName.Text = u_StrBfamName
        LblOldFamilyName.Text = u_StrOfamName
        LblMotherName.Text = u_StrImaName
        LblFatherName.Text = u_StrAbaName
        ' Each character of u_StrDSize holds the precision of one date, in this order: birth,
        ' brit, bar, end. CheckUdates reads CheckDsize and CheckDfs and writes CheckDStr and
        ' lblXDateSyntaxOk. Those outputs are shared, so each one must be copied out before the
        ' next call overwrites it.
        CheckDsize = Mid(u_StrDSize, 1, 1)
        CheckDfs = u_StrBurnD
        CheckUdates()
        lblDate.Text = CheckDStr
        lblBurnDateSyntaxOk = lblXDateSyntaxOk
        CheckDsize = Mid(u_StrDSize, 2, 1)
        CheckDfs = u_StrBritD
        CheckUdates()
        lblBrit.Text = CheckDStr
        lblBritDateSyntaxOk = lblXDateSyntaxOk
        CheckDsize = Mid(u_StrDSize, 3, 1)
        CheckDfs = u_StrBarD
        CheckUdates()
        lblBar.Text = CheckDStr
        lblBarDateSyntaxOk = lblXDateSyntaxOk
        CheckDsize = Mid(u_StrDSize, 4, 1)
        CheckDfs = u_StrEend
        CheckUdates()
        lblEndDate.Text = CheckDStr
        lblEndDateSyntaxOk = lblXDateSyntaxOk

        Dim u_strLifeNum As String
        ' The 11/11/1111 value is treated as "no date", so an age at death is given only when both
        ' the end date and the birth date are set.
        If u_StrEend <> CDate("11/11/1111") And u_StrBurnD <> CDate("11/11/1111") Then
            ' Only the yyyy parts (characters 7 to 10 of dd/MM/yyyy) are subtracted, with implicit
            ' numeric conversion of the strings. For example, birth 20/12/1920 and end 03/02/1990
            ' give 1990 - 1920 = 70.
            u_strLifeNum = Mid(Format(u_StrEend, "dd/MM/yyyy"), 7, 4) - Mid(Format(u_StrBurnD, "dd/MM/yyyy"), 7, 4)
            ' u_StrMin selects the wording: 1 uses the male form, 0 the female form. Any other
            ' value, such as 2, clears the text.
            If u_StrMin = 1 Then
                If aLang = "Heb" Then
                    LblDiedAt.Text = "בן " & u_strLifeNum & " במותו"
                    ChkDie.Text = "נפטר"
                End If
                If aLang = "Eng" Then
                    LblDiedAt.Text = "Died at " & u_strLifeNum
                End If
            ElseIf u_StrMin = 0 Then
                If aLang = "Heb" Then
                    LblDiedAt.Text = "בת " & u_strLifeNum & " במותה"
                    ChkDie.Text = "נפטרה"
                End If
                If aLang = "Eng" Then
                    LblDiedAt.Text = "Died at " & u_strLifeNum
                End If
            Else
                LblDiedAt.Text = ""
            End If
        Else
            LblDiedAt.Text = ""
        End If
        lblEndDateHeb.Text = u_StrEndHebD
        If u_StrUserDied = 1 Then
            ChkDie.Checked = True
        Else
            ChkDie.Checked = False
        End If
        ' These gendered Hebrew captions replace the neutral ones set by SetFormLang, which is why
        ' that method has to run first.
        If u_StrMin = 1 Then
                RBtnBen.Checked = True
                RBtnBat.Checked = False
                If aLang = "Heb" Then
                    lblBritT.Text = "ת. ברית"
                    lblBarT.Text = "ת. בר מצווה"
                    ChkDie.Text = "נפטר"
                End If
            End If
        If u_StrMin = 0 Then
            RBtnBen.Checked = False
            RBtnBat.Checked = True
            If aLang = "Heb" Then
                lblBritT.Text = "ת. בריתה"
                lblBarT.Text = "ת. בת מצווה"
                ChkDie.Text = "נפטרה"
            End If
        End If
        lblDateHeb.Text = u_StrBurnHebD
        lblInfo.Text = u_strUserInfo1 & vbCrLf & vbCrLf & u_strUserInfo2 & vbCrLf & vbCrLf & u_strUserInfo3
        lblInfo1.Text = u_strUserInfo1
        lblInfo2.Text = u_strUserInfo2
        LblInfo3.Text = u_strUserInfo3
        With PictureBox1
            .SizeMode = PictureBoxSizeMode.StretchImage
            ' findIfPicExist works on findIfPicExistStr, and whatever value it leaves there is the
            ' path the picture box loads.
            findIfPicExistStr = FBPicFolderLocation & "\" & FamUserPicEdit
            findIfPicExist()
            .ImageLocation = findIfPicExistStr
        End With
        lblAddress.Text = u_StrAddress
        lblPhone.Text = u_StrPhone
        lblEmail.Text = u_StrEmail
        ' A current age is shown only for a living person with a real birth date. It uses the same
        ' year-only subtraction, against CurrentEngDate.
        If ChkDie.Checked = False Then
            Dim strLifenumtoday As Date = CurrentEngDate
            Dim lifenumtoday As String
            If u_StrBurnD = CDate("11/11/1111") Then
            Else
                lifenumtoday = Mid(Format(strLifenumtoday, "dd/MM/yyyy"), 7, 4) - Mid(Format(u_StrBurnD, "dd/MM/yyyy"), 7, 4)
                If aLang = "Heb" Then
                    lblAge.Text = "גיל " & lifenumtoday
                    If u_StrMin = "1" Then lblAge.Text = "בן " & lifenumtoday
                    If u_StrMin = "0" Then lblAge.Text = "בת " & lifenumtoday
                End If
                If aLang = "Eng" Then lblAge.Text = lifenumtoday & " Years Old"

            End If
        End If

        ' With no first name, the title falls back to the child number. The Hebrew text follows
        ' u_StrMin (0, 1 or 2), while the English text ignores it.
        If u_StrFName = "" Then
            If aLang = "Heb" Then
                If u_StrMin = 0 Then Displayeddates = "הילדה ה - " & FamUserNumEdit
                If u_StrMin = 1 Then Displayeddates = "הילד ה - " & FamUserNumEdit
                If u_StrMin = 2 Then Displayeddates = "הילד/ה ה - " & FamUserNumEdit
            End If
            If aLang = "Eng" Then Displayeddates = "Child Number - " & FamUserNumEdit
        Else
            Displayeddates = u_StrFName & " " & u_StrBfamName
        End If
        lblTop.Text = Displayeddates
        If aLang = "Heb" Then
            Me.Text = "פרטים על " & Displayeddates
        End If
        If aLang = "Eng" Then
            Me.Text = "Information of " & Displayeddates
        End If
        ' RefreshView itself also exits in "ShowUserInfo" mode, so the conversion buttons and
        ' mismatch checks apply only while editing.
        If FormFocusUserInfShow = "EditUserInfo" Then RefreshView()
        ds.Clear()
    End Sub
    Private Sub RefreshView()
        If FormFocusUserInfShow = "ShowUserInfo" Then Exit Sub
        ' The end-date panel opens as soon as any end information exists (a full end mask, a
        ' Hebrew end date, or the died box). Otherwise only the button that reveals it is shown.
        If lblEndDate.MaskFull = True Or lblEndDateHeb.Text <> "" Or ChkDie.Checked = True Then
            BtnEndInfo.Visible = False
            TPnlEnd.Visible = True
        Else
            BtnEndInfo.Visible = True
            TPnlEnd.Visible = False
        End If
        ' A conversion is offered only from a side that has a value into a side that is empty.
        ' When both sides are filled, both directions are disabled; when the Gregorian mask is
        ' still blank and there is no Hebrew date, both are disabled as well.
        If lblBurnDateSyntaxOk = True And lblDateHeb.Text <> "" Then
            BtnConvertGtoH.Enabled = False
            BtnConvertHtoG.Enabled = False
        Else
            If lblBurnDateSyntaxOk = True And lblDateHeb.Text = "" Then
                BtnConvertGtoH.Enabled = True
                BtnConvertHtoG.Enabled = False
            Else
                If lblBurnDateSyntaxOk = False And lblDateHeb.Text <> "" Then
                    BtnConvertGtoH.Enabled = False
                    BtnConvertHtoG.Enabled = True
                Else
                    If lblDate.Text = "  /  /" And lblDateHeb.Text = "" Then
                        BtnConvertGtoH.Enabled = False
                        BtnConvertHtoG.Enabled = False
                    End If
                End If
            End If
            End If
        ' Size codes "4" and "6" are the year-only and month-and-year forms (see the padding
        ' below). Such partial end dates do not count as valid for conversion even when the mask
        ' is full.
        If lblEndDate.MaskFull = True And Mid(u_StrDSize, 4, 1) <> "4" And Mid(u_StrDSize, 4, 1) <> "6" Then
                lblEndDateSyntaxOk = True
            Else
                lblEndDateSyntaxOk = False
            End If
        If lblEndDateSyntaxOk = True And lblEndDateHeb.Text <> "" Then
            BtnConvertEndGtoH.Enabled = False
            BtnConvertEndHtoG.Enabled = False
        Else
            If lblEndDateSyntaxOk = True And lblEndDateHeb.Text = "" Then
                BtnConvertEndGtoH.Enabled = True
                BtnConvertEndHtoG.Enabled = False
            Else
                If lblEndDateSyntaxOk = False And lblEndDateHeb.Text <> "" Then
                    BtnConvertEndGtoH.Enabled = False
                    BtnConvertEndHtoG.Enabled = True
                Else
                    If lblEndDateSyntaxOk = False And lblEndDateHeb.Text = "" Then
                        BtnConvertEndGtoH.Enabled = False
                        BtnConvertEndHtoG.Enabled = False
                    End If
                End If
            End If
        End If

        ' The button colours mirror the enabled state: Cyan when enabled, AliceBlue when disabled.
        If BtnConvertGtoH.Enabled = True Then
                BtnConvertGtoH.BackColor = Color.Cyan
            Else
                BtnConvertGtoH.BackColor = Color.AliceBlue
            End If

            If BtnConvertHtoG.Enabled = True Then
                BtnConvertHtoG.BackColor = Color.Cyan
            Else
                BtnConvertHtoG.BackColor = Color.AliceBlue
            End If

            If BtnConvertEndGtoH.Enabled = True Then
                BtnConvertEndGtoH.BackColor = Color.Cyan
            Else
                BtnConvertEndGtoH.BackColor = Color.AliceBlue
            End If
            If BtnConvertEndHtoG.Enabled = True Then
                BtnConvertEndHtoG.BackColor = Color.Cyan
            Else
                BtnConvertEndHtoG.BackColor = Color.AliceBlue
            End If
        Dim dateSize As String
        ' The Gregorian text is padded to match its precision before comparison. For "05/08/1998",
        ' size 4 gives "00/00/1998" and size 6 gives "00/08/1998"; sizes 8, 1 or empty use the
        ' text unchanged. DatesAreNotEqule reads the two compare strings and u_StrDSizeS, then
        ' sets strDateCompareConflict.
        If lblDate.MaskFull = True Or (lblDate.MaskFull = False And lblDateHeb.Text <> "") Then
            If lblDate.Text <> "  /  /" And lblBurnDateSyntaxOk = True Then
                dateSize = Mid(u_StrDSize, 1, 1)
                If dateSize = "4" Then strEngDateCompare = "00/00/" & Mid(lblDate.Text, 7, 4)
                If dateSize = "6" Then strEngDateCompare = "00/" & Mid(lblDate.Text, 4, 7)
                If dateSize = "8" Or dateSize = "1" Or dateSize = "" Then strEngDateCompare = lblDate.Text
                strHebDateCompare = lblDateHeb.Text
                u_StrDSizeS = dateSize
                DatesAreNotEqule()
                ' A mismatch is flagged only when ShowHebDates is "True". In that case both
                ' conversion directions are opened so the user can choose which side wins.
                If strDateCompareConflict = True And ShowHebDates = "True" Then
                    If aLang = "Heb" Then
                        lblMessage.Text = "ת. לידה עברי ולועזי לא תואמים"
                    End If
                    If aLang = "Eng" Then
                        lblMessage.Text = "Hebrew and English Birth Dates are Differnet"
                    End If
                    BtnConvertGtoH.Enabled = True
                    BtnConvertGtoH.BackColor = Color.Cyan
                    BtnConvertHtoG.Enabled = True
                    BtnConvertHtoG.BackColor = Color.Cyan
                    lblDateHeb.BackColor = Color.Orange
                    lblDate.BackColor = Color.Orange
                    ' The conflict flag is cleared after use so the end-date comparison below
                    ' starts from False.
                    strDateCompareConflict = False
                Else
                    lblMessage.Text = ""
                    lblDateHeb.BackColor = Color.White
                    lblDate.BackColor = Color.White
                    BtnConvertGtoH.BackColor = Color.AliceBlue
                    BtnConvertHtoG.BackColor = Color.AliceBlue
                End If
            Else
                ' A blank or invalid birth date ends the refresh here, so the end-date comparison
                ' is skipped in that case.
                Exit Sub
            End If
        End If
        If lblEndDate.MaskFull = True Or (lblEndDate.MaskFull = False And lblEndDateHeb.Text <> "") Then
            If lblEndDate.Text <> "  /  /" Then
                dateSize = Mid(u_StrDSize, 4, 1)
                If dateSize = "4" Then strEngDateCompare = "00/00/" & Mid(lblEndDate.Text, 7, 4)
                If dateSize = "6" Then strEngDateCompare = "00/" & Mid(lblEndDate.Text, 4, 7)
                If dateSize = "8" Or dateSize = "1" Or dateSize = "" Then strEngDateCompare = lblEndDate.Text
                strHebDateCompare = lblEndDateHeb.Text
                u_StrDSizeS = dateSize
                DatesAreNotEqule()
            End If
            ' An end-date mismatch uses the timed message through tmrMessageShow, so msgStrUserInf
            ' is filled first.
            If strDateCompareConflict = True And ShowHebDates = "True" Then
                If aLang = "Heb" Then
                    msgStrUserInf = "ת. סיום עברי ולועזי לא תואמים"
                End If
                If aLang = "Eng" Then
                    msgStrUserInf = "Hebrew and English End Dates are Differnet"
                End If
                tmrMessageShow()
                BtnConvertEndGtoH.Enabled = True
                BtnConvertEndGtoH.BackColor = Color.Cyan
                BtnConvertEndHtoG.Enabled = True
                BtnConvertEndHtoG.BackColor = Color.Cyan
                lblEndDateHeb.BackColor = Color.Orange
                lblEndDate.BackColor = Color.Orange
                strDateCompareConflict = False
            Else
                lblMessage.Text = ""
                BtnConvertEndGtoH.BackColor = Color.AliceBlue
                BtnConvertEndHtoG.BackColor = Color.AliceBlue
                lblEndDateHeb.BackColor = Color.White
                lblEndDate.BackColor = Color.White
            End If
        End If
    End Sub
#End Region

#Region "Close UserInf"
    Private Sub BtnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHome.Click
        CloseUserInf()
    End Sub
    Private Sub CloseUserInf()
        ' The mode is reset before closing so the next opening of this form starts from the mode
        ' its caller sets.
        FormFocusUserInfShow = "None"
        resetEditUser()
        ' frmTop reloads its family only when InfoHasEdit shows that something was changed, and it
        ' is brought to the front only after this form is disposed.
        If InfoHasEdit Then frmTop.loadFamily()
        Me.Close()
        Me.Dispose()
        frmTop.BringToFront()

    End Sub
    Private Sub lbl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTop.Click

    End Sub

    Private Sub BtnHome_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

#Region "TmtMessage"
    ''' <summary>
    ''' Puts the timer back to its idle state: the text is cleared, the snia counter is reset, and
    ''' the interval returns to 100 ms before the timer stops.
    ''' </summary>
    Private Sub tmrMessageStop()
        lblMessage.Text = ""
        snia = 0 '*** Temp messages'
        TmrMessage.Interval = 100 '*** Temp messages'
        TmrMessage.Enabled = False '*** Temp messages'
    End Sub
    ''' <summary>
    ''' Starts the blink cycle of about ten one-second ticks. msgStrUserInf must be set first.
    ''' </summary>
    Private Sub tmrMessageShow()
        TmrMessage.Interval = 1000
        TmrMessage.Enabled = True
        ' snia is reset so the tick count starts from zero. The text is set at once, so it is
        ' visible before the first tick.
        snia = 0
        lblMessage.Text = msgStrUserInf
    End Sub
#End Region


End Class
