' Handles the events of the family editing form's fields: date entry and validation, divorce,
' widow and second-marriage options, single-parent options, Hebrew and Gregorian date conversion,
' removing a family link, and stepping through link conflicts. Nearly every text or check change
' calls CheckTreeTxtFileds, and many also hide BtnMoreSettings. The date Validating handlers write
' the field's MaskFull and Text into the shared lblDateMask and lblDateValidation, call
' CheckDateValidation, and then read back lblYDateSyntaxOk and y_StrDSize. Conflict navigation
' shares Unext and USolvedStr with showConflict. Messages are picked by aLang ("Heb" or "Eng") and
' shown by enabling TmrMessage with snia reset to 0.
Partial Public Class frmFamily
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sorts the mother date text into cases and records the case as the first character of
    ''' m_StrUsersDateLong(22), keeping that entry's other characters.
    ''' </summary>
    Private Sub txtMotherDate_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim Q0, Q1 As String
        Dim sender_As_MaskedTextBox As MaskedTextBox = CType(sender, MaskedTextBox)
        ' Q0 and Q1 are the two-character groups before the first and second slash of the mask "
        ' /  /". For example, "00/05/1950" gives Q0 "00" and Q1 "05".
        Q0 = Mid(txtMotherDate.Text, 1, 2)
        Q1 = Mid(txtMotherDate.Text, 4, 2)
        '----חוקי בדיקת התאריך ----------------------
        If IsDate(txtMotherDate.Text) = False Or txtMotherDate.MaskFull = False Then
            If Q0 = "00" And Q1 = "00" Then
                ' An entry that is exactly "0" is replaced by a whole four-character value.
                ' Otherwise only the first character is replaced and Mid keeps characters 2 to 4,
                ' so "8123" becomes "4123".
                If m_StrUsersDateLong(22) = "0" Then
                    m_StrUsersDateLong(22) = "4000"
                Else
                    m_StrUsersDateLong(22) = "4" + Mid(m_StrUsersDateLong(22), 2, 3)
                End If
                lblDateSyntaxOk = True
            ElseIf Q0 = "00" Then
                If m_StrUsersDateLong(22) = "0" Then
                    m_StrUsersDateLong(22) = "6000"
                Else
                    m_StrUsersDateLong(22) = "6" + Mid(m_StrUsersDateLong(22), 2, 3)
                End If
                lblDateSyntaxOk = True
            ElseIf txtMotherDate.Text <> "  /  /" Then
                lblDateSyntaxOk = False
                Exit Sub
            End If

        End If
        ' Text that parses as a date, other than the literal "11/11/1111", goes through
        ' DateCulture and gets leading digit 8 by the same replace-or-initialise rule.
        If IsDate(txtMotherDate.Text) = True And txtMotherDate.Text <> "11/11/1111" Then
            ' DateCulture takes its input from DateCultureStr, so the text must be assigned first.
            DateCultureStr = txtMotherDate.Text
            Call DateCulture()
            lblDateSyntaxOk = True ' this not realy true. later the datesyntax check function change that back  to false if its so
            If m_StrUsersDateLong(22) = "0" Then
                m_StrUsersDateLong(22) = "8000"
            Else
                m_StrUsersDateLong(22) = "8" + Mid(m_StrUsersDateLong(22), 2, 3)
            End If
        End If
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The parent checkboxes and the divorce date are enabled together, only while either the
    ''' divorce or the widow option is checked.
    ''' </summary>
    Private Sub ChkParentDivorse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rbtDivorse.Checked = True Or rbtWidow.Checked = True Then
            chkFather.Enabled = True
            chkMother.Enabled = True
            txtDivorseDate.Enabled = True

        Else
            chkFather.Enabled = False
            chkMother.Enabled = False
            txtDivorseDate.Enabled = False

        End If
        CheckTreeTxtFileds()
        BtnMoreSettings.Visible = False

    End Sub

    Private Sub txtDivorseDate_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs)

    End Sub

    Private Sub txtDivorseDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        CheckTreeTxtFileds()
        BtnMoreSettings.Visible = False
    End Sub


    Private Sub lblSpecialSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblDivorceFromYearTxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub rbtDivorse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub rbtWidow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblChildNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' setColor runs on every Paint of the form while ColorSelectInt is nonzero, so it runs each
    ''' time the form is redrawn.
    ''' </summary>
    Private Sub frmFamily_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If ColorSelectInt <> 0 Then

            setColor()
        End If
    End Sub

    Private Sub TlpChild_Paint_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpChild.Paint

    End Sub

    ''' <summary>
    ''' Removes the link between two families. Each step reads shared fields set just before it:
    ''' f_StrUserId and f_strLoadUserFamid before DelFamilyLink, u_StrUserId before loadUserInfo,
    ''' and f_StrUserNum before AddDelFamilyLinkUser.
    ''' </summary>
    Private Sub BtnRemoveLinkedFamYes_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveLinkedFamYes.Click

        If FormFocusFamily = "DelLinkFamily" Then
            f_StrUserId = FamUserIdEdit
            f_strLoadUserFamid = "0" ' remove Curent Link and deltea all !!
            DelFamilyLink()
            'begin sort --after delete records- -- after remove Link and Delete one user
            u_StrUserId = FamUserIdEdit ' this record with out link but the second stay in database
            loadUserInfo()
            'add the one user back without the link (move him to sort order = 0)
            CopyDelFamilyLinkUser()
            ' FamUserMinEditTmp of 1 gives user number 21. Any other value gives 22.
            If FamUserMinEditTmp = 1 Then
                f_StrUserNum = 21
            Else
                f_StrUserNum = 22
            End If
            AddDelFamilyLinkUser()
            lbl1userUp.Text = ""
            lbl2userUp.Text = ""

            ' The remaining user's pictures are reloaded and copied only after that user has been
            ' added back.
            GetUserPictures()  '--------------------------------------------------- update users Pictures
            copyUserPic()


            'End sort after delete Linked Family record-------
        End If
        ' CloseAndRefresh runs whether or not FormFocusFamily was "DelLinkFamily".
        CloseAndRefresh()
    End Sub
    ''' <summary>
    ''' In "LinkFamily" mode this button starts conflict resolution instead of closing the form. In
    ''' "DelLinkFamily" mode it closes and disposes the form.
    ''' </summary>
    Private Sub BtnRemoveLinkedFamNO_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveLinkedFamNO.Click
        If FormFocusFamily = "LinkFamily" Then
            '----------------------------------------------------------DB -GET USER INFO
            If FamUserMinEditTmp = 0 Then
                m_StrChildNum = 22
            End If
            If FamUserMinEditTmp = 1 Then
                m_StrChildNum = 21
            End If
            ' User numbers below 21 take the family id from S_StrFamId, and higher numbers take it
            ' from loadedFamId.
            If FamUserNumEdit < 21 Then
                m_StrFamId = S_StrFamId
            Else
                m_StrFamId = loadedFamId

            End If
            GetUserIdAfterDelLinkedUser()
            u_StrUserId = m_StrUserId
            loadUserInfo()
            '----------------------------------------------------------DB -GET USER INFO
            CompareTwoUsers() ' compare the secound user to user0 (user 1  if no merriage date)
            'message Panel---------------------------- 
            Unext = 1 'set the Conflict number to show 
            ' Marks conflict slots 1 to 21 with "0" before the first showConflict call. Slot 0 is
            ' not touched.
            Dim i As Integer
            For i = 1 To 21
                USolvedStr(i) = "0"
            Next

            showConflict()
            tlpAddOrRemoveLink.Visible = False
            ' Centres the conflict panel horizontally inside tlpAddOrRemoveLink. CInt rounds the
            ' half-difference to even, so widths 500 and 301 give 99.5, which becomes 100.
            tlpAddOrRemoveLinkSolveConflictTop.Location = New Point(CInt((tlpAddOrRemoveLink.Width - tlpAddOrRemoveLinkSolveConflictTop.Width) / 2), 0)

            tlpAddOrRemoveLinkSolveConflictTop.Visible = True


            ' The Next button's caption, in either language, as it stands after showConflict,
            ' decides which set of labels and buttons is shown.
            If BtnConflictNext.Text = "שמור קישור" Or BtnConflictNext.Text = "Save Link" Then
                If aLang = "Heb" Then
                    lblSolveConflictPress.Text = "התמונות יאוחדו"
                    lblSolveConflictPress.Text = "לא נמצאו קונפליקטים"

                End If
                If aLang = "Eng" Then
                    lblSolveConflictPress.Text = "Pictures will Joined Togther"
                    lblSolveConflictPress.Text = "No Conflict Found"
                End If
                lblSolveConflicts.Text = ""
                If aLang = "Heb" Then
                    BtnConflictPrevies.Text = "בטל"
                End If
                If aLang = "Eng" Then
                    BtnConflictPrevies.Text = "Cancel"
                End If
                ' findIfIconExist takes its path from findIfIconExistStr and reports through
                ' findIfIconExistBoolean. The cancel icon is applied only when that flag is True.
                findIfIconExistStr = FBIconPath + "\FB_Cancel.png"
                Call findIfIconExist()
                If findIfIconExistBoolean = True Then
                    SetBackgroundIcon(BtnConflictPrevies, findIfIconExistStr)

                End If
                BtnConflictPrevies.Visible = True
            Else
                If aLang = "Heb" Then
                    lblSolveConflictPress.Text = "לחץ לבחירה"
                    lblSolveConflicts.Text = "פתור קונפליקטים"
                Else
                    lblSolveConflictPress.Text = "Click to Choose"
                    lblSolveConflicts.Text = "Solve Conflicts"

                End If
            End If
        End If
        If FormFocusFamily = "DelLinkFamily" Then
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' When captioned Cancel, this button ends the frame. Otherwise it moves Unext back past slots
    ''' marked "0" and stops at 1. For example, from Unext 5 with slot 4 "0" and slot 3 "1", it
    ''' stops at 3.
    ''' </summary>
    Private Sub BtnConflictPrevies_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConflictPrevies.Click

        If BtnConflictPrevies.Text = "בטל" Or BtnConflictPrevies.Text = "Cancel" Then
            EndFrame()
            Exit Sub
        End If
        RBtn1user.Visible = True
        RBtn2user.Visible = True
        Dim i As Integer
NextIsOk:
        Unext = Unext - 1
        ' Unext > 1 is tested first, and AndAlso short-circuits, so USolvedStr is not read once
        ' the index has reached 1.
        If Unext > 1 AndAlso USolvedStr(Unext) = "0" Then
            GoTo NextIsOk
        Else
            UnextCheck = True
            BtnConflictNext.Enabled = True

        End If

        ' Probes one step further back from the new Unext. If only "0" slots lie above 1 (for
        ' example, Unext 3 with slot 2 "0"), i reaches 1 and Previous is disabled.
        i = Unext
NextVIsOk:
        i = i - 1
        If i > 1 AndAlso USolvedStr(i) = "0" Then
            GoTo NextVIsOk
        End If
        If i <= 1 Then
            BtnConflictPrevies.Enabled = False

        End If
        showConflict()
    End Sub

    Private Sub BtnConflictNext_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConflictNext.Click
        BtnConflictNext.Visible = True
        BtnConflictPrevies.Visible = True
        BtnConflictPrevies.Enabled = True
        ' The comparison uses Unext before it is advanced, so Next is disabled when the current
        ' slot equals UnextSolved.
        If UnextSolved = Unext Then
            BtnConflictNext.Enabled = False

        End If

        ' showConflict runs with the advanced index before the bound check, so on the last step it
        ' sees 22. Past 21, the conflicts are saved, loadedFamId takes S_StrFamId and the form
        ' closes.
        Unext = Unext + 1
        showConflict()
        If Unext > 21 Then
            BtnConflictNext.Enabled = True
            NextOrSaveConflict()

            loadedFamId = S_StrFamId
            CloseAndRefresh()

        End If

    End Sub

    Private Sub ListBox1_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblSolveConflicts_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSolveConflicts.Click

    End Sub

    ''' <summary>
    ''' Besides re-checking the fields, a father-name change selects RBtnAnd when m_strLang is
    ''' exactly " and " (RBtnVe otherwise) and resets the tab order of the mother, family-name and
    ''' wedding-date fields.
    ''' </summary>
    Private Sub txtFatherName_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFatherName.TextChanged
        CheckTreeTxtFileds()
        If m_strLang = " and " Then
            RBtnAnd.Checked = True
        Else
            RBtnVe.Checked = True
        End If
        PnlMotherPlus.TabIndex = 1
        txtMotherName.TabIndex = 1
        TlpFamilyName.TabIndex = 2
        txtFamilyName.TabIndex = 1
        txtOldFamilyName.TabIndex = 2
        txtWedDate.TabIndex = 3
        txtHebWedDate.TabIndex = 4


    End Sub

    Private Sub ListBox1_SelectedIndexChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtMotherName_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMotherName.TextChanged
        CheckTreeTxtFileds()

    End Sub

    Private Sub txtFamilyName_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFamilyName.TextChanged
        CheckTreeTxtFileds()


    End Sub

    Private Sub txtOldFamilyName_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOldFamilyName.TextChanged
        CheckTreeTxtFileds()


    End Sub

    Private Sub txtWedDate_MaskInputRejected_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txtWedDate.MaskInputRejected

    End Sub

    ''' <summary>
    ''' Editing the Hebrew date whitens its own box. It whitens the Gregorian box only when that box
    ''' is empty.
    ''' </summary>
    Private Sub txtHebWedDate_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHebWedDate.TextChanged
        CheckTreeTxtFileds()
        txtHebWedDate.BackColor = System.Drawing.Color.White
        If txtWedDate.Text = "" Then
            txtWedDate.BackColor = System.Drawing.Color.White
        End If

    End Sub

    ''' <summary>
    ''' The input goes in through DateTextGandH and the result comes back in DateTextGandHstr. On
    ''' error, PnlError is shown and Timer1 is started at 1000 ms with snia reset. On success,
    ''' m_StrDSize takes u_StrDSizeS.
    ''' </summary>
    Private Sub BtnConvertHtoG_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConvertHtoG.Click

        DateTextGandH = txtHebWedDate.Text

        Call DateHtoGFunction()
        If dateHebMsgError = True Then
            dateHebMsgError = False
            PnlError.Visible = True
            Timer1.Interval = 1000
            Timer1.Enabled = True
            snia = 0
        Else
            txtWedDate.Text = DateTextGandHstr
            m_StrDSize = u_StrDSizeS

        End If
    End Sub

    ''' <summary>
    ''' DateGtoHFunction writes its result back into DateTextGandH, the same field that carried the
    ''' input.
    ''' </summary>
    Private Sub BtnConvertGtoH_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConvertGtoH.Click
        DateTextGandH = txtWedDate.Text
        Call DateGtoHFunction()
        txtHebWedDate.Text = DateTextGandH
        RefreshView()
    End Sub

    Private Sub ChkShowBothFam_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkShowBothFam.CheckedChanged
        CheckTreeTxtFileds()


    End Sub

    Private Sub txtFatherDate_MaskInputRejected_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txtFatherDate.MaskInputRejected

    End Sub

    Private Sub txtMotherDate_MaskInputRejected_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txtMotherDate.MaskInputRejected

    End Sub
    Private Sub ListBox1_Click2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        ListBox1.Text = ListBox1.SelectedItem()
        ListBox1.Text = ListBox1.Text()

    End Sub
    ''' <summary>
    ''' In "ChangeChildNum" mode, and when Val reads the text as 0 (including text that does not
    ''' start with a number), the show button is disabled. "LinkFamily" mode exits before
    ''' CheckTreeTxtFileds. Any other number opens the child panel at once by calling the click
    ''' handler directly.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If msgStr = "CheckLinkedChild" Then
            lblErrorMsgStop()

        End If

        If FormFocusFrmFamily = "ChangeChildNum" Then
            BtnShowChild.Enabled = False
        ElseIf FormFocusFamily = "LinkFamily" Then
            Exit Sub
        ElseIf Val(ListBox1.Text) = 0 Then
            BtnShowChild.Enabled = False
        Else

            BtnShowChild.Enabled = True

            BtnShowChild_Click_2(sender, e)



        End If
        CheckTreeTxtFileds()

    End Sub

    Private Sub BtnShowChild_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowChild.Click

        ShowChildPanel()

    End Sub

    Private Sub txtFatherDate_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFatherDate.MouseUp

    End Sub

    Private Sub txtFatherDate_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFatherDate.TextChanged
        CheckTreeTxtFileds()
        txtFatherDate.BackColor = System.Drawing.Color.White

    End Sub

    Private Sub txtMotherDate_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMotherDate.TextChanged

        CheckTreeTxtFileds()
        txtMotherDate.BackColor = System.Drawing.Color.White


    End Sub

    Private Sub txtWedDate_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWedDate.TextChanged
        CheckTreeTxtFileds()

        txtWedDate.BackColor = System.Drawing.Color.White
        If txtHebWedDate.Text = "" Then
            txtHebWedDate.BackColor = System.Drawing.Color.White
        End If

    End Sub
    ''' <summary>
    ''' Writes lblError only for "Heb" or "Eng". Any other aLang leaves the previous text, but
    ''' TmrMessage is still started.
    ''' </summary>
    Private Sub WrongDateMessage()
        If aLang = "Heb" Then
            lblError.Text = "תאריך לא נכון"

        End If
        If aLang = "Eng" Then

            lblError.Text = "Wrong Date Syntex"
        End If

        TmrMessage.Enabled = True

        snia = 0
    End Sub
    Private Sub txtWedDate_Validating1(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWedDate.Validating
        Dim sender_As_MaskedTextBox As MaskedTextBox = CType(sender, MaskedTextBox)
        checkTxtWedDate()
        RefreshView()
    End Sub
    ''' <summary>
    ''' A completely blank mask leaves without changing any flag, colour or button.
    ''' </summary>
    Private Sub checkTxtWedDate()
        If txtWedDate.Text = "  /  /" Then
            Exit Sub
        End If
        lblDateMask = txtWedDate.MaskFull
        lblDateValidation = txtWedDate.Text


        ' CheckDateValidation reads lblDateMask and lblDateValidation and reports through
        ' lblYDateSyntaxOk and y_StrDSize.
        Call CheckDateValidation()

        ' Only the first character of y_StrDSize is kept in m_StrDSize.
        m_StrDSize = Mid(y_StrDSize, 1, 1)
        If lblYDateSyntaxOk = True Then
            lblWedDateSyntaxOk = True ' are the date are righte Year month yesrAll the boloen will tell ussss
            ' the RefreshView call will colorise the reson for not wxit the procedure

            txtWedDate.BackColor = System.Drawing.Color.White

            ' On a valid date, size "4" gives the year-only message and "6" gives the
            ' month-and-year message. Any other size gives no message.
            If y_StrDSize = "4" Then
                PartDMDateMessage()

            End If
            If y_StrDSize = "6" Then

                PartDDateMessage()

            End If
            BtnConvertGtoH.Enabled = True

        Else
            ' A failed check acts only when the size is "1". Other sizes leave the colour, the
            ' syntax flag and the convert button as they were.
            If y_StrDSize = "1" Then

                txtWedDate.BackColor = System.Drawing.Color.Yellow
                WrongDateMessage()
                lblWedDateSyntaxOk = False
                BtnConvertGtoH.Enabled = False


            End If


        End If


    End Sub
    ''' <summary>
    ''' Unlike WrongDateMessage, the text goes into msgStr rather than lblError before TmrMessage is
    ''' started.
    ''' </summary>
    Private Sub PartDMDateMessage()
        If aLang = "Heb" Then

            msgStr = "תאריך חסר = רק שנה"
        End If
        If aLang = "Eng" Then

            msgStr = "Only Year Date"
        End If
        TmrMessage.Enabled = True

        snia = 0
    End Sub
    Private Sub PartDDateMessage()
        If aLang = "Heb" Then

            msgStr = "תאריך חסר = רק חודש ושנה"
        End If
        If aLang = "Eng" Then

            msgStr = "Only month Year Date"
        End If
        TmrMessage.Enabled = True

        snia = 0
    End Sub

    ''' <summary>
    ''' Follows the same steps as checkTxtWedDate but keeps the whole y_StrDSize in u_StrDSize and
    ''' calls RefreshView itself. A blank mask exits before RefreshView.
    ''' </summary>
    Private Sub txtMotherDate_Validating1(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMotherDate.Validating

        Dim sender_As_MaskedTextBox As MaskedTextBox = CType(sender, MaskedTextBox)
        If txtMotherDate.Text = "  /  /" Then

            Exit Sub
        End If
        lblDateMask = txtMotherDate.MaskFull
        lblDateValidation = txtMotherDate.Text


        Call CheckDateValidation()

        u_StrDSize = y_StrDSize
        If lblYDateSyntaxOk = True Then
            lblMotherDateSyntaxOk = True ' are the date are righte Year month yesrAll the boloen will tell ussss
            ' the RefreshView call will colorise the reson for not wxit the procedure

            txtMotherDate.BackColor = System.Drawing.Color.White
            If y_StrDSize = "4" Then
                PartDMDateMessage()

            End If
            If y_StrDSize = "6" Then

                PartDDateMessage()

            End If
        Else
            If y_StrDSize = "1" Then
                txtMotherDate.BackColor = System.Drawing.Color.Yellow
                WrongDateMessage()
                lblMotherDateSyntaxOk = False
            End If
        End If
        RefreshView()


    End Sub

    ''' <summary>
    ''' Shares u_StrDSize with the mother date handler, so it holds the size from whichever parent
    ''' date was validated last.
    ''' </summary>
    Private Sub txtFatherDate_Validating1(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFatherDate.Validating

        Dim sender_As_MaskedTextBox As MaskedTextBox = CType(sender, MaskedTextBox)
        If txtFatherDate.Text = "  /  /" Then


            Exit Sub
        End If
        lblDateMask = txtFatherDate.MaskFull
        lblDateValidation = txtFatherDate.Text


        Call CheckDateValidation()

        u_StrDSize = y_StrDSize
        If lblYDateSyntaxOk = True Then
            lblFatherDateSyntaxOk = True ' are the date are righte Year month yesrAll the boloen will tell ussss
            ' the RefreshView call will colorise the reson for not wxit the procedure

            txtFatherDate.BackColor = System.Drawing.Color.White
            If y_StrDSize = "4" Then
                PartDMDateMessage()

            End If
            If y_StrDSize = "6" Then

                PartDDateMessage()

            End If


        Else
            If y_StrDSize = "1" Then
                txtFatherDate.BackColor = System.Drawing.Color.Yellow
                WrongDateMessage()
                lblFatherDateSyntaxOk = False


            End If
        End If
        RefreshView()


    End Sub


    Private Sub RBtnAnd_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtnAnd.CheckedChanged
        CheckTreeTxtFileds()

    End Sub

    Private Sub PnlHebEng_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlHebEng.Paint

    End Sub

    Private Sub RBtnVe_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtnVe.CheckedChanged
        CheckTreeTxtFileds()

    End Sub

    Private Sub ListBox1_Validating1(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ListBox1.Validating
        ListChildNumValidate()

    End Sub

    ''' <summary>
    ''' In the three add modes the form caption is left alone. Otherwise the form Text gets the
    ''' special-settings title plus ShowLoaderString, and LblDown gets the title alone. TlpSetAll is
    ''' then shown in every mode.
    ''' </summary>
    Private Sub BtnMoreSettings_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMoreSettings.Click


        If FormFocusFamily = "AddFirstFamily" Or FormFocusFamily = "AddFamily" Or FormFocusFamily = "AddOnlyFamily" Then
        Else
            If aLang = "Heb" Then
                Text = "קביעת הגדרות מיוחדות - " + ShowLoaderString
                LblDown.Text = "קביעת הגדרות מיוחדות"
            End If
            If aLang = "Eng" Then
                Text = "Set Special Settings - " + ShowLoaderString
                LblDown.Text = "Set Special Settings"
            End If
        End If
        BtnMoreSettings.Visible = False
        TlpSetAll.Visible = True


    End Sub

    Private Sub txtDivorseDate_MaskInputRejected_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txtDivorseDate.MaskInputRejected

    End Sub

    Private Sub chkMother_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMother.CheckedChanged

        ' While the mother option is checked, single-father mode is blocked and the mother's
        ' show-order combo is enabled.
        If chkMother.Checked = True Then
            chkOneFather.Enabled = False
            CmbGrosaFamilyShowOrder.Enabled = True
            ChkShowGrosaChilds.Enabled = True

        Else
            chkOneFather.Enabled = True
            CmbGrosaFamilyShowOrder.Enabled = False
            ChkShowGrosaChilds.Enabled = False

        End If
        CheckTreeTxtFileds()
        BtnMoreSettings.Visible = False

    End Sub

    Private Sub chkOneFather_CheckedChanged1()

    End Sub

    Private Sub chkOneFather_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOneFather.Click


    End Sub

    ''' <summary>
    ''' Checking single-mother mode is refused while m_StrUsersLoadFamId(21) is nonzero. Unchecking
    ''' the box inside this handler raises CheckedChanged again, so the unchecked branch runs before
    ''' the save button is hidden and Exit Sub is reached.
    ''' </summary>
    Private Sub chkOneMother_CheckedChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOneMother.CheckedChanged

        BtnMoreSettings.Visible = False
        If chkOneMother.Checked = True Then
            If m_StrUsersLoadFamId(21) <> 0 Then
                If aLang = "Heb" Then
                    lblError.Text = "האב מקושר. יש למחוק תחילה את הקישור בין המשפחות"

                End If
                If aLang = "Eng" Then

                    lblError.Text = "Father is Linked Between two Families. Remove the Link first"
                End If

                TmrMessage.Enabled = True

                snia = 0
                chkOneMother.Checked = False
                BtnSaveOrEdit.Visible = False
                Exit Sub
            End If
            ' An accepted single-mother choice clears single-father mode and disables the father
            ' inputs and PnlHebEng. The warning that father data and linked pictures will be
            ' removed appears only outside the add modes.
            chkOneFather.Checked = False
            chkFather.Enabled = False
            txtFatherName.Enabled = False
            txtFatherDate.Enabled = False
            PnlHebEng.Enabled = False
            If FormFocusFamily = "AddFirstFamily" Or FormFocusFamily = "AddFamily" Or FormFocusFamily = "AddOnlyFamily" Then
            Else
                If aLang = "Heb" Then
                    lblError.Text = "פרטי האב והקישור לתמונות יימחקו"
                End If
                If aLang = "Eng" Then

                    lblError.Text = "Father Info and Linked Pictures will Removed"
                End If
                TmrMessage.Enabled = True

                snia = 0
            End If

        Else

            chkOneFather.Enabled = True
            txtFatherName.Enabled = True
            txtFatherDate.Enabled = True
            If FormFocusFrmFamily <> "SpecialOptions" Then
                txtMotherName.Enabled = True
                txtFatherName.Enabled = True
            End If
            ' Leaving single-mother mode while m_StrParentOneSet is "Mother" asks for the father's
            ' name, re-enables the name and date fields and disables TlpSetAll.
            If m_StrParentOneSet = "Mother" Then
                If aLang = "Heb" Then
                    lblError.Text = "תן שם לאבא במשפחה"

                End If
                If aLang = "Eng" Then

                    lblError.Text = "Set the  Name of the Father"
                End If

                TmrMessage.Enabled = True

                snia = 0
                txtMotherName.Enabled = True
                txtFatherName.Enabled = True
                txtFatherDate.Enabled = True
                TlpSetAll.Enabled = False
            End If

        End If
        CheckTreeTxtFileds()

    End Sub

    ''' <summary>
    ''' While the father option is checked, single-mother mode is blocked and the father's
    ''' show-order combo is enabled. checkGarosChildShow then sets ChkShowGarosChilds again from
    ''' both checkboxes.
    ''' </summary>
    Private Sub chkFather_CheckedChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFather.CheckedChanged

        If chkFather.Checked = True Then
            chkOneMother.Enabled = False
            CmbGarosFamilyShowOrder.Enabled = True
            ChkShowGarosChilds.Enabled = True

        Else
            chkOneMother.Enabled = True
            CmbGarosFamilyShowOrder.Enabled = False
            ChkShowGarosChilds.Enabled = False

        End If
        checkGarosChildShow()
        CheckTreeTxtFileds()
        BtnMoreSettings.Visible = False
    End Sub
    ''' <summary>
    ''' ChkShowGarosChilds stays enabled while either chkFather or chkMother is checked, so it
    ''' overrides the value set just before in chkFather_CheckedChanged1.
    ''' </summary>
    Private Sub checkGarosChildShow()
        If chkFather.Checked = False And chkMother.Checked = False Then
            ChkShowGarosChilds.Enabled = False

        Else
            ChkShowGarosChilds.Enabled = True
        End If
    End Sub

    Private Sub ChkMono_CheckedChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTreeTxtFileds()
        BtnMoreSettings.Visible = False
    End Sub

    ''' <summary>
    ''' Keeps the widow and divorce options exclusive by hand. Unchecking the other option raises
    ''' its own handler, so CheckTreeTxtFileds runs once for each change.
    ''' </summary>
    Private Sub rbtWidow_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtWidow.CheckedChanged

        If rbtWidow.Checked = True Then
            rbtDivorse.Checked = False
        End If
        CheckTreeTxtFileds()
        BtnMoreSettings.Visible = False
    End Sub

    Private Sub rbtDivorse_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtDivorse.CheckedChanged
        If rbtDivorse.Checked = True Then
            rbtWidow.Checked = False

        End If
        CheckTreeTxtFileds()
        BtnMoreSettings.Visible = False
    End Sub


    ''' <summary>
    ''' Checking enables the divorce options and the divorce date. chkMother stays disabled under
    ''' single-father mode and chkFather under single-mother mode.
    ''' </summary>
    Private Sub ChkSecoundMerried_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSecoundMerried.CheckedChanged
        If ChkSecoundMerried.Checked = True Then

            rbtDivorse.Enabled = True
            rbtWidow.Enabled = True
            txtDivorseDate.Enabled = True
            If chkOneFather.Checked = True Then
                chkMother.Enabled = False
            Else
                chkMother.Enabled = True

            End If
            If chkOneMother.Checked = True Then
                chkFather.Enabled = False
            Else
                chkFather.Enabled = True

            End If
        Else
            ' Unchecking clears the divorce date and unchecks and disables all four options. Each
            ' uncheck raises that control's own handler, which may enable or disable other
            ' controls, before they are disabled here.
            txtDivorseDate.Text = ""
            txtDivorseDate.Enabled = False
            rbtDivorse.Checked = False
            rbtWidow.Checked = False
            chkFather.Checked = False
            chkMother.Checked = False

            rbtDivorse.Enabled = False
            rbtWidow.Enabled = False
            chkFather.Enabled = False
            chkMother.Enabled = False


        End If
        CheckTreeTxtFileds()


    End Sub

    Private Sub chkOneParent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)



    End Sub

    Private Sub lblOneParent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOneParent.Click


    End Sub

    Private Sub PicAba_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicAba.Click




    End Sub

    ''' <summary>
    ''' Hovering a parent's picture copies its image into PicBiger and shows it.
    ''' </summary>
    Private Sub PicAba_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicAba.MouseEnter


        PicBiger.Image = PicAba.Image
        PicBiger.Visible = True
    End Sub

    Private Sub PicIma_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicIma.Click



    End Sub

    Private Sub PicIma_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicIma.MouseEnter


        PicBiger.Image = PicIma.Image

        PicBiger.Visible = True
    End Sub

    Private Sub txtDivorseDate_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDivorseDate.TextChanged
        CheckTreeTxtFileds()

    End Sub

    Private Sub lblWedDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWedDate.Click

    End Sub

End Class
