' Saves the person-details form and checks its date fields. BtnSaveOrEdit_Click copies the control
' texts into the shared u_Str fields and reconciles each Gregorian date through CheckDatesWith00.
' It then builds one combined Hebrew date number and stores the record with updateUserInfo. If the
' person died and is a parent, it also recalculates the wedding years in tbl_fam. The three
' database helpers share con, ds, da and sql, and they must run in order: GetFamIdofUserAsParent
' first, because getFamilyWedDate and updateParentDie read the u_StrFamId it sets. The TextChanged
' handlers go through showSave, the Validating handlers each write one digit of the four-character
' u_StrDSize, and the timer blinks PnlError.
Imports OleDb
Partial Public Class FrmUserInf
    Inherits Form

    ''' <summary>
    ''' Reads every control into the shared fields, adjusts the dates, stores them, updates the
    ''' parent's family row when needed, then redraws the form. LoadOrRefresh is set to "Refresh"
    ''' before any other step.
    ''' </summary>
    Private Sub BtnSaveOrEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveOrEdit.Click
        'Save or Edit User Info

        LoadOrRefresh = "Refresh"
        u_StrFName = lblFName.Text
        u_StrMName = lblMName.Text
        u_StrOName = LblOName.Text
        u_StrBfamName = LblFamilyName.Text
        u_StrOfamName = LblOldFamilyName.Text
        Dim burnDateNumber As String
        Dim dd1 As String
        Dim dd2 As String
        Dim titleText As String = ""
        ' With no first name the title falls back to the child number in FamUserNumEdit. If aLang
        ' is neither "Heb" nor "Eng", titleText stays empty and Me.Text is left unchanged.
        If u_StrFName = "" Then
            If aLang = "Heb" Then
                titleText = "הילד/ה ה - " & FamUserNumEdit
            End If

            If aLang = "Eng" Then
                titleText = "Child Number - " & FamUserNumEdit
            End If
        Else
            titleText = u_StrFName & " " & u_StrBfamName
        End If

        If aLang = "Heb" Then
            Me.Text = "פרטים על " & titleText
        End If
        If aLang = "Eng" Then
            Me.Text = "Information of " & titleText
        End If
        lblTop.Text = titleText


        u_StrAbaName = LblFatherName.Text
        u_StrImaName = LblMotherName.Text

        ' 2 is the value when neither radio button is checked; Bat gives 0 and Ben gives 1. Ben is
        ' tested last, so it would win if both were checked.
        u_StrMin = 2

        If RBtnBat.Checked = True Then
            u_StrMin = 0
        End If
        If RBtnBen.Checked = True Then
            u_StrMin = 1
        End If
        'Start Gregorian alternative  00/00/2000

        CheckDatesWith00DateOnStr = u_StrBurnD
        CheckDatesWith00DateOnTxt = lblDate.Text
        Call CheckDatesWith00()

        If CheckDatesWith00DateNeedUpdate = True Then
            ' u_StrDSizeS is copied into u_StrDSizeT at once, because the next CheckDatesWith00
            ' call will overwrite it.
            u_StrDSizeT = u_StrDSizeS

            u_StrBurnD = DateCultureStrDate
            lblBurnDateSyntaxOk = True
            ' Only the first character, the birth digit, is replaced. Example: u_StrDSize "8888"
            ' with u_StrDSizeT "4" becomes "4" & "888" = "4888".
            u_StrDSize = u_StrDSizeT & Mid(u_StrDSize, 2, 3)


        End If

        CheckDatesWith00DateOnStr = u_StrBritD
        CheckDatesWith00DateOnTxt = lblBrit.Text
        Call CheckDatesWith00()
        If CheckDatesWith00DateNeedUpdate = True Then
            u_StrDSizeT = u_StrDSizeS

            u_StrBritD = DateCultureStrDate
            lblBritDateSyntaxOk = True

            ' Only the second character is replaced. Example: "8888" with "6" becomes "8" & "6" &
            ' "88" = "8688".
            u_StrDSize = Mid(u_StrDSize, 1, 1) & u_StrDSizeT & Mid(u_StrDSize, 3, 2)


        End If

        CheckDatesWith00DateOnStr = u_StrBarD
        CheckDatesWith00DateOnTxt = lblBar.Text
        Call CheckDatesWith00()

        If CheckDatesWith00DateNeedUpdate = True Then
            u_StrDSizeT = u_StrDSizeS

            u_StrBarD = DateCultureStrDate
            lblBarDateSyntaxOk = True

            ' Only the third character is replaced. Example: "8888" with "4" becomes "88" & "4" &
            ' "8" = "8848".
            u_StrDSize = Mid(u_StrDSize, 1, 2) & u_StrDSizeT & Mid(u_StrDSize, 4, 1)


        End If
        'End Gregorian alternative


        u_StrBurnHebD = lblDateHeb.Text
        u_strUserInfo1 = lblInfo1.Text
        u_strUserInfo2 = lblInfo2.Text
        u_strUserInfo3 = LblInfo3.Text
        ' ChkDie sets the died flag here, but the end-date block below can still raise it to 1.
        If ChkDie.Checked = True Then
            u_StrUserDied = 1

        Else
            u_StrUserDied = 0

        End If
        'Date End
        'Start Gregorian alternative 
        CheckDatesWith00DateOnStr = u_StrEend
        CheckDatesWith00DateOnTxt = lblEndDate.Text
        Call CheckDatesWith00()

        If CheckDatesWith00DateNeedUpdate = True Then
            u_StrDSizeT = u_StrDSizeS

            u_StrEend = DateCultureStrDate
            lblEndDateSyntaxOk = True
            ' An end date that needs updating forces u_StrUserDied to 1 even when ChkDie is
            ' unchecked.
            u_StrUserDied = 1


            ' Only the fourth character, the end-date digit, is replaced. Example: "8888" with "6"
            ' becomes "888" & "6" = "8886".
            u_StrDSize = Mid(u_StrDSize, 1, 3) & u_StrDSizeT


        End If
        'End Gregorian alternative 
        u_StrEndHebD = lblEndDateHeb.Text

        u_StrAddress = lblAddress.Text
        u_StrPhone = lblPhone.Text
        u_StrEmail = lblEmail.Text

        ' Each Hebrew date is turned into a number through the shared StrHebrewDateString and
        ' FullHeberewDateNumber. An empty date becomes nine zeros, so when both dates are empty
        ' u_str4 is eighteen zeros.
        If u_StrBurnHebD <> "" Then
            StrHebrewDateString = u_StrBurnHebD
            Call HebrewDateToNumber()
            burnDateNumber = FullHeberewDateNumber
        Else
            burnDateNumber = "000000000"
        End If
        If u_StrEndHebD <> "" Then
            StrHebrewDateString = u_StrEndHebD
            Call HebrewDateToNumber()
            dd1 = FullHeberewDateNumber
        Else
            dd1 = "000000000"
        End If


        dd2 = burnDateNumber & dd1
        u_str4 = dd2


        ' The user record is stored before the parent check, so it is saved even if the family-row
        ' update below fails.
        updateUserInfo()
        'Child Want to Die
        'checking if the user is a parent.
        GetFamIdofUserAsParent()
        ' The wedding years are recalculated only for a person marked as died who also appears as
        ' a parent. u_StrFamId 0 means no parent row was found.
        If u_StrUserDied = 1 And u_StrFamId <> 0 Then
            getFamilyWedDate()
            ' The end date "11/11/1111" is handled on its own and sets FamilyWedYears to 1 instead
            ' of a year difference.
            If u_StrEend = "11/11/1111" Then
                FamilyWedYears = 1

            Else
                Dim StartFamilyWedDateText As String = Mid(FamilyWedDate, 7, 4)

                Dim EndFamilyWedDateText As String = Mid(u_StrEend, 7, 4)

                ' Years only: a wedding on 11/11/1960 and an end date of 05/03/2000 give 40. Day
                ' and month are ignored.
                FamilyWedYears = Year(u_StrEend) - Year(FamilyWedDate)
            End If

            ' Writes FamilyWedYears back into the family row chosen by u_StrFamId.
            updateParentDie()
        End If

        ' The save button is hidden until a later edit reveals it again through showSave.
        BtnSaveOrEdit.Visible = False
        If aLang = "Heb" Then
            msgStrUserInf = "המידע נשמר"
        End If
        If aLang = "Eng" Then
            msgStrUserInf = "Information Saved"
        End If
        Call tmrMessageShow()

        InfoHasEdit = True

        ' Redraws the birth date from its digit. "4" keeps only the year, so "11/11/1975" becomes
        ' "00/00/1975". "6" replaces the day, so "11/05/1975" becomes "00/" & "05/1975". "8" or
        ' "0" keeps the text. Any other digit with text that is not a date blanks the field to "/
        ' /  ".
        If Mid(u_StrDSize, 1, 1) = "4" Then
            lblDate.Text = "00/00/" & Mid(lblDate.Text, 7, 4)
        Else
            If Mid(u_StrDSize, 1, 1) = "6" Then

                lblDate.Text = "00/" & Mid(lblDate.Text, 4, 7)
            Else

                If Mid(u_StrDSize, 1, 1) = "8" Or Mid(u_StrDSize, 1, 1) = "0" Then
                    lblDate.Text = lblDate.Text
                Else
                    If IsDate(lblDate.Text) = False Then
                        lblDate.Text = "/ /  "
                    End If
                End If
            End If
        End If

        ' The view is refreshed first, then CheckEventsByMonth runs on the refreshed data.
        Call RefreshView()
        Call CheckEventsByMonth()
    End Sub
    ''' <summary>
    ''' Turns the zero-day placeholders in strDateInf into a parseable date and records which parts
    ''' were given in u_StrDSizeT. Example: "00/00/1980" gives "4" and "11/11/1980"; "00/05/1980"
    ''' gives "6" and "11/05/1980"; anything else gives "8" and leaves the text unchanged. The
    ''' "00/00" test must come first, because such text also starts with "00".
    ''' </summary>
    Private Sub savedate()
        If Mid(strDateInf, 1, 5) = "00/00" Then
            u_StrDSizeT = "4"
            strDateInf = "11/11/" & Mid(strDateInf, 7, 4)
        Else
            If Mid(strDateInf, 1, 2) = "00" Then
                u_StrDSizeT = "6"
                strDateInf = "11/" & Mid(strDateInf, 4, 7)
            Else
                u_StrDSizeT = "8"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finds the user's family as a parent: rows in tbl_child_fam for this userid whose cnumber is
    ''' above 20. Only the first row's second column is used as u_StrFamId, and 0 means no such row.
    ''' </summary>
    Private Sub GetFamIdofUserAsParent()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ' ds is shared by all three queries, so it is cleared before each fill to drop rows left
        ' from the last query.
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam where userid = ? and  cnumber > " & 20
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@userid", u_StrUserId)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count


        If MaxRows = 0 Then

            u_StrFamId = 0
        Else

            u_StrFamId = ds.Tables("childfamily").Rows(0).Item(1)
        End If


        ' The connection is opened only if it is closed and is closed again at the end, so each
        ' helper leaves con closed.
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the family row for u_StrFamId and writes FamilyWedYears into column index 17. If no
    ''' row matches, Rows(0) throws before any update.
    ''' </summary>
    Private Sub updateParentDie()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_fam where famid = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@famid", u_StrFamId)
        da.Fill(ds, "family")

        ds.Tables("family").Rows(0).Item(17) = FamilyWedYears

        ' The command builder must exist before Update so the adapter has an UPDATE command built
        ' from the SELECT. That command needs a primary key or unique column in tbl_fam.
        Dim cb As New OleDbCommandBuilder(da)
        da.Update(ds, "family")


        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub
    ''' <summary>
    ''' Reads the wedding date from column index 5 of the family row for u_StrFamId into
    ''' FamilyWedDate as text. The caller passes it to Year, so it must parse as a date. MaxRows is
    ''' set, but only the first row is read.
    ''' </summary>
    Private Sub getFamilyWedDate()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_fam where famid = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@famid", u_StrFamId)
        da.Fill(ds, "familys")
        MaxRows = ds.Tables("familys").Rows.Count

        FamilyWedDate = ds.Tables("familys").Rows(0).Item(5).ToString


        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LblFamilyName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Editing the family name reveals the save button through showSave.
    ''' </summary>
    Private Sub LblFamilyName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblFamilyName.TextChanged
        showSave()
    End Sub

    Private Sub LblOldFamilyNameT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblOldFamilyNameT.Click

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MaskedTextBox3_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles lblBar.MaskInputRejected

    End Sub

    ''' <summary>
    ''' Only opens the end-information panel; nothing is saved here.
    ''' </summary>
    Private Sub BtnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEndInfo.Click
        TPnlEnd.Visible = True


    End Sub

    ''' <summary>
    ''' Converts the Gregorian birth date to Hebrew through the shared DateTextGandH, which carries
    ''' the input and then the result. Both date backgrounds are reset to white.
    ''' </summary>
    Private Sub BtnConvertGtoH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConvertGtoH.Click
        DateTextGandH = lblDate.Text
        Call DateGtoHFunction()
        lblDateHeb.Text = DateTextGandH
        lblDate.BackColor = Color.White
        lblDateHeb.BackColor = Color.White
        Call RefreshView()
    End Sub

    ''' <summary>
    ''' Converts the Hebrew birth date to Gregorian. On failure it shows the Hebrew help panel in
    ''' full size and starts the one-second blink timer from snia 0. It then exits with lblDate
    ''' unchanged. dateHebMsgError is cleared first so the next conversion starts without the flag.
    ''' </summary>
    Private Sub BtnConvertHtoG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConvertHtoG.Click
        DateTextGandH = lblDateHeb.Text
        Call DateHtoGFunction()
        If dateHebMsgError = True Then
            dateHebMsgError = False
            PnlErrorHeb.Visible = True
            PnlErrorEng.Visible = False

            PnlErrorHeb.Dock = DockStyle.Fill
            Me.TmrHebDateMessage.Interval = 1000
            TmrHebDateMessage.Enabled = True
            snia = 0
            PnlError.Visible = True
            Exit Sub

        End If

        lblDate.Text = DateTextGandHstr
        ' The conversion gives the number of date parts (1 year, 2 month and year, 3 full), which
        ' becomes the birth digit "4", "6" or "8"; the other three digits are kept.
        u_StrDSize = Choose(u_StrDSizeS, "4", "6", "8") & Mid(u_StrDSize, 2, 3)

    End Sub

    ''' <summary>
    ''' Converts the Gregorian end date to Hebrew. Unlike the birth conversion, no background
    ''' colours are reset.
    ''' </summary>
    Private Sub BtnConvertEndGtoH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConvertEndGtoH.Click
        DateTextGandH = lblEndDate.Text
        Call DateGtoHFunction()
        lblEndDateHeb.Text = DateTextGandH
        Call RefreshView()
    End Sub

    ''' <summary>
    ''' Converts the Hebrew end date to Gregorian. On failure it shows PnlError and starts the blink
    ''' timer, but leaves PnlErrorHeb and PnlErrorEng as they were. On success it marks the end date
    ''' as valid, without changing the fourth digit of u_StrDSize.
    ''' </summary>
    Private Sub BtnConvertEndHtoG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConvertEndHtoG.Click
        DateTextGandH = lblEndDateHeb.Text
        Call DateHtoGFunction()
        If dateHebMsgError = True Then
            dateHebMsgError = False
            PnlError.Visible = True
            Me.TmrHebDateMessage.Interval = 1000
            TmrHebDateMessage.Enabled = True
            snia = 0
            Exit Sub

        End If
        lblEndDate.Text = DateTextGandHstr
        lblEndDateSyntaxOk = True

        Call RefreshView()
    End Sub

    Private Sub lblDate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lblDate.KeyDown

    End Sub

    Private Sub lblDate_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lblDate.KeyUp


    End Sub
    Private Sub lblDate_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles lblDate.MaskInputRejected

    End Sub
    ''' <summary>
    ''' Shows the English date help panel and starts the blink timer. With a 1000 ms interval,
    ''' Timer1_Tick hides the panel after its tenth tick, about ten seconds later.
    ''' </summary>
    Private Sub showEngDateOptions()
        PnlErrorEng.Visible = True
        PnlErrorHeb.Visible = False
        PnlErrorEng.Dock = DockStyle.Fill
        TmrHebDateMessage.Interval = 1000
        TmrHebDateMessage.Enabled = True
        snia = 0
    End Sub
    ''' <summary>
    ''' Clicking a Gregorian date field shows the English date help.
    ''' </summary>
    Private Sub lblDate_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDate.MouseClick
        showEngDateOptions()


    End Sub
    ''' <summary>
    ''' Any edit to the birth date resets its background. The Hebrew field is reset only when it is
    ''' empty.
    ''' </summary>
    Private Sub lblDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDate.TextChanged

        showSave()
        lblDate.BackColor = Color.White
        If lblDateHeb.Text = "" Then
            lblDateHeb.BackColor = Color.White
        End If
    End Sub
    ''' <summary>
    ''' The message has a line break (CR LF) and then the example text from lblEngDateExample1.
    ''' </summary>
    Private Sub WrongDateMessage()
        If aLang = "Heb" Then
            msgStrUserInf = "תאריך לא נכון" & Chr(13) & Chr(10) & lblEngDateExample1.Text
        End If
        If aLang = "Eng" Then
            msgStrUserInf = "Wrong Date Syntex" & Chr(13) & Chr(10) & lblEngDateExample1.Text
        End If
        Call tmrMessageShow()
    End Sub
    ''' <summary>
    ''' Checks the birth date when it loses focus. The check is skipped in view-only mode and for
    ''' the empty mask "  /  /". CheckDateValidation reads lblDateMask and lblDateValidation and
    ''' returns y_StrDSize and lblYDateSyntaxOk. e.Cancel is never set, so focus always moves on.
    ''' </summary>
    Private Sub lblDate_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles lblDate.Validating
        If FormFocusUserInfShow = "ShowUserInfo" Then
            Exit Sub
        End If

        If lblDate.Text = "  /  /" Then
            Exit Sub
        End If

        lblDateMask = lblDate.MaskFull
        lblDateValidation = lblDate.Text
        Call CheckDateValidation()
        ' The birth digit is replaced whatever the result. Example: "8888" with y_StrDSize "1"
        ' becomes "1888".
        u_StrDSize = y_StrDSize & Mid(u_StrDSize, 2, 3)
        If lblYDateSyntaxOk = True Then

            lblBurnDateSyntaxOk = True
            lblDate.BackColor = Color.White
            If y_StrDSize = "4" Then
                Call PartDMDateMessage()
            End If
            If y_StrDSize = "6" Then
                Call PartDDateMessage()
            End If
            BtnConvertGtoH.Enabled = True

        Else
            ' Only the failure code "1" marks the field yellow and disables conversion. Any other
            ' failing code leaves the colour and flags as they were.
            If y_StrDSize = "1" Then
                lblDate.BackColor = Color.Yellow
                Call WrongDateMessage()
                lblBurnDateSyntaxOk = False
                BtnConvertGtoH.Enabled = False
            End If
        End If
        Call RefreshView()
    End Sub

    Private Sub PartDMDateMessage()
        If aLang = "Heb" Then
            msgStrUserInf = "תאריך חסר = רק שנה"
        End If
        If aLang = "Eng" Then
            msgStrUserInf = "Only Year Date"
        End If
        Call tmrMessageShow()
    End Sub
    Private Sub PartDDateMessage()
        If aLang = "Heb" Then
            msgStrUserInf = "תאריך חסר = רק חודש ושנה"
        End If
        If aLang = "Eng" Then
            msgStrUserInf = "Only month Year Date"
        End If
        Call tmrMessageShow()
    End Sub
    Private Sub lblEndDate_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lblEndDate.KeyUp


    End Sub
    Private Sub lblEndDate_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles lblEndDate.MaskInputRejected


    End Sub
    Private Sub lblEndDate_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblEndDate.MouseClick
        showEngDateOptions()
    End Sub
    Private Sub lblEndDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEndDate.TextChanged
        ' The save button is shown directly only when changes are allowed and the end date is a
        ' complete valid date. Otherwise the colours are reset and conversion is disabled.
        ' showSave runs in both cases.
        If checkIfChange = True And IsDate(lblEndDate.Text) = True And lblEndDate.MaskFull = True Then
            BtnSaveOrEdit.Visible = True
        Else
            lblEndDateHeb.BackColor = Color.White

            lblEndDate.BackColor = Color.White
            BtnConvertEndGtoH.Enabled = False

        End If
        showSave()

    End Sub
    Private Sub lblEndDate_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEndDate.Validated

    End Sub

    ''' <summary>
    ''' Checks the end date the same way as lblDate_Validating, but writes the fourth digit of
    ''' u_StrDSize.
    ''' </summary>
    Private Sub lblEndDate_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles lblEndDate.Validating

        If FormFocusUserInfShow = "ShowUserInfo" Then
            Exit Sub
        End If

        If lblEndDate.Text = "  /  /" Then
            Exit Sub
        End If

        lblDateMask = lblEndDate.MaskFull
        lblDateValidation = lblEndDate.Text
        Call CheckDateValidation()
        ' Example: "8888" with y_StrDSize "4" becomes "888" & "4" = "8884", and the "Only Year"
        ' message follows.
        u_StrDSize = Mid(u_StrDSize, 1, 3) & y_StrDSize


        If lblYDateSyntaxOk = True Then
            lblEndDateSyntaxOk = True
            lblEndDate.BackColor = Color.White

            If y_StrDSize = "4" Then
                Call PartDMDateMessage()
            End If
            If y_StrDSize = "6" Then
                Call PartDDateMessage()
            End If
            BtnConvertEndGtoH.Enabled = True
        Else
            If y_StrDSize = "1" Then
                lblEndDate.BackColor = Color.Yellow

                Call WrongDateMessage()
                lblEndDateSyntaxOk = False
                BtnConvertEndGtoH.Enabled = False
            End If

        End If
        Call RefreshView()


    End Sub

    Private Sub lblEndDateHeb_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lblEndDateHeb.KeyUp
        Call RefreshView()
    End Sub
    Private Sub lblEndDateHeb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEndDateHeb.TextChanged
        showSave()
    End Sub
    Private Sub lblDateHeb_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lblDateHeb.KeyUp
        Call RefreshView()
    End Sub
    ''' <summary>
    ''' Clicking the Hebrew birth date shows the Hebrew help panel, which the blink timer hides
    ''' later.
    ''' </summary>
    Private Sub lblDateHeb_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDateHeb.MouseClick
        showHebDateOptions()

    End Sub
    Private Sub showHebDateOptions()
        PnlErrorHeb.Visible = True
        PnlErrorEng.Visible = False

        PnlErrorHeb.Dock = DockStyle.Fill


        Me.TmrHebDateMessage.Interval = 1000

        TmrHebDateMessage.Enabled = True
        snia = 0
    End Sub
    Private Sub lblDateHeb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDateHeb.TextChanged
        showSave()

    End Sub

    ''' <summary>
    ''' The hand cursor is shown while the pointer is over the button, and the arrow when it leaves.
    ''' </summary>
    Private Sub BtnHome_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHome.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnHome_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnHome.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub BtnSaveOrEdit_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveOrEdit.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnSaveOrEdit_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnSaveOrEdit.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub FrmUserInf_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave

    End Sub

    Private Sub FrmUserInf_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' snia counts the ticks. Ticks 1, 3, 5 and 7 turn PnlError yellow and ticks 2, 4, 6 and 8 turn
    ''' it back to ColorSelectIntHigh, so it blinks four times. Tick 9 changes nothing. Tick 10
    ''' stops the timer, sets the interval back to 100 and hides both help panels. The reset runs
    ''' before the numbered cases, and once snia is 0 none of them match.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrHebDateMessage.Tick
        snia = snia + 1
        If snia >= 10 Then
            snia = 0
            TmrHebDateMessage.Interval = 100
            TmrHebDateMessage.Enabled = False
            PnlErrorHeb.Visible = False
            PnlErrorEng.Visible = False

            ' The colour is restored in case the last tick left it yellow. PnlError itself stays
            ' visible.
            PnlError.BackColor = Color.FromArgb(ColorSelectIntHigh)
        End If

        If snia = 1 Then
            PnlError.BackColor = Color.Yellow
        End If
        If snia = 2 Then
            PnlError.BackColor = Color.FromArgb(ColorSelectIntHigh)
        End If
        If snia = 3 Then
            PnlError.BackColor = Color.Yellow
        End If

        If snia = 4 Then
            PnlError.BackColor = Color.FromArgb(ColorSelectIntHigh)
        End If
        If snia = 5 Then
            PnlError.BackColor = Color.Yellow
        End If

        If snia = 6 Then
            PnlError.BackColor = Color.FromArgb(ColorSelectIntHigh)
        End If
        If snia = 7 Then
            PnlError.BackColor = Color.Yellow
        End If
        If snia = 8 Then
            PnlError.BackColor = Color.FromArgb(ColorSelectIntHigh)
        End If
    End Sub

    Private Sub lblFName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFName.TextChanged
        showSave()

    End Sub

    Private Sub lblMName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMName.TextChanged
        showSave()

    End Sub

    Private Sub LblOName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblOName.TextChanged
        showSave()

    End Sub

    Private Sub LblFatherName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblFatherName.TextChanged
        showSave()

    End Sub

    Private Sub LblMotherName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMotherName.TextChanged
        showSave()

    End Sub

    Private Sub LblOldFamilyName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblOldFamilyName.TextChanged
        showSave()

    End Sub

    Private Sub lblBrit_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles lblBrit.MaskInputRejected
        lblBrit.BackColor = Color.White
    End Sub

    Private Sub lblBrit_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblBrit.MouseClick
        showEngDateOptions()
    End Sub

    Private Sub lblBrit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBrit.TextChanged
        showSave()

    End Sub
    ''' <summary>
    ''' In view-only mode every edit shows a message and the save button never appears. Otherwise
    ''' the button appears only when checkIfChange is True.
    ''' </summary>
    Private Sub showSave()
        If FormFocusUserInfShow = "ShowUserInfo" Then
            If aLang = "Heb" Then
                msgStrUserInf = "צפייה בלבד בפרטי בן משפחה"
            End If
            If aLang = "Eng" Then
                msgStrUserInf = "View Only in Relative Info"
            End If
            Call tmrMessageShow()
            Exit Sub
        End If
        If checkIfChange = True Then
            BtnSaveOrEdit.Visible = True
        End If

    End Sub

    Private Sub lblBar_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblBar.MouseClick
        showEngDateOptions()
    End Sub

    Private Sub lblBar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBar.TextChanged
        lblBar.BackColor = Color.White
        showSave()

    End Sub

    Private Sub lblAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAddress.TextChanged
        showSave()

    End Sub

    Private Sub lblPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPhone.TextChanged
        showSave()

    End Sub

    Private Sub lblEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEmail.TextChanged
        showSave()

    End Sub

    ''' <summary>
    ''' The died box cannot be unchecked while both end dates are filled; the code turns it back on.
    ''' Setting ChkDie.Checked raises this event again. checkDieExit makes that nested call clear
    ''' the flag and return, so the message is not shown twice.
    ''' </summary>
    Private Sub ChkDie_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDie.CheckedChanged
        If FormFocusUserInfShow = "ShowUserInfo" Then
            Exit Sub
        End If
        If checkDieExit = True Then
            checkDieExit = False
            Exit Sub
        End If
        If ChkDie.Checked = False And IsDate(lblEndDate.Text) = True And lblEndDateHeb.Text <> "" Then
            If aLang = "Heb" Then
                msgStrUserInf = "יש למחוק קודם תאריכי פטירה"
            End If
            If aLang = "Eng" Then
                msgStrUserInf = "Delete End Date First"
            End If
            Call tmrMessageShow()
            checkDieExit = True
            ChkDie.Checked = True
            Exit Sub

        End If
        If checkIfChange = True Then
            BtnSaveOrEdit.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Changing the gender choice counts as an edit and may reveal the save button.
    ''' </summary>
    Private Sub RBtnBen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtnBen.CheckedChanged
        showSave()

    End Sub

    Private Sub RBtnBat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtnBat.CheckedChanged
        showSave()

    End Sub

    Private Sub PictureBox1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub lblFNameT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFNameT.Click


    End Sub

    Private Sub lblInfo1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblInfo1.TextChanged
        showSave()

    End Sub
    Private Sub lblInfo2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblInfo2.TextChanged
        showSave()

    End Sub

    Private Sub LblInfo3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblInfo3.TextChanged
        showSave()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BunInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BunInfo1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BunInfo1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Button1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub Button2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Button2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub BtnEndInfo_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEndInfo.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnEndInfo_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnEndInfo.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub lblError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
