' Manages keyboard flow and field state on the family entry form. Enter moves focus in a fixed
' chain through father, mother, family name, former family name, wedding date and Hebrew wedding
' date. The name boxes filter each typed character through KeyAllowOnlyWords, passing it by the
' shared ch and KeyAllowed fields. CheckTreeTxtFileds shows the save button only for an accepted
' mix of filled names and single-parent checkboxes. ChooseToAddNewFam and ShowAddFamOrFromExist
' prepare the add-family panel from FamUserNumEdit, and RefreshView sets the Gregorian/Hebrew
' conversion buttons and marks wedding dates that disagree.
Partial Public Class frmFamily
    Inherits System.Windows.Forms.Form

    Private Sub PnlAddTLPnl_Paint(sender As Object, e As PaintEventArgs)

    End Sub


    ''' <summary>
    ''' Enter in the wedding date moves focus to the Hebrew wedding date, the last step of the Enter
    ''' chain. KeyData includes modifiers, so the comparison matches only a plain Enter; Shift+Enter
    ''' or Ctrl+Enter leaves focus where it is.
    ''' </summary>
    Private Sub txtWedDate_KeyDown(sender As Object, e As KeyEventArgs) Handles txtWedDate.KeyDown
        If e.KeyData = Keys.Enter Then
            txtHebWedDate.Focus()
        End If
    End Sub

    Private Sub txtWedDate_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub txtWedDate_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs)

    End Sub

    ''' <summary>
    ''' First step of the Enter chain: father, then mother, family name, former family name, wedding
    ''' date and Hebrew wedding date.
    ''' </summary>
    Private Sub txtFatherName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFatherName.KeyDown

        If e.KeyData = Keys.Enter Then

            txtMotherName.Focus()

        End If


    End Sub

    ''' <summary>
    ''' Backspace skips the filter. ch is not reassigned in that case, so the language check below
    ''' runs on the last character that went through the filter.
    ''' </summary>
    Private Sub txtFatherName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFatherName.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Then
        Else
            ' KeyAllowOnlyWords reads ch and sets KeyAllowed, so ch must be assigned before the
            ' call and KeyAllowed read after it.
            ch = e.KeyChar
            Call KeyAllowOnlyWords()
            If (KeyAllowed = False) Then
                ' Setting KeyChar to ChrW(0) stops the TextBox from inserting the key. The early
                ' Return means a rejected key never changes the conjunction choice below.
                e.KeyChar = ChrW(0)
                Return
            End If
        End If

        ' A Latin letter switches the joining word to English: RBtnAnd is selected and m_strLang
        ' becomes " and ". For example, typing "D" selects RBtnAnd.
        If (ch >= "a" And ch <= "z") Or (ch >= "A" And ch <= "Z") Then

            RBtnAnd.Checked = True
            RBtnVe.Checked = False
            m_strLang = " and "
        End If
        ' A character in the Hebrew range alef to tav selects RBtnVe and sets m_strLang to a space
        ' followed by the vav prefix, with no trailing space. Digits and other allowed characters
        ' match neither range and leave the current choice as it is.
        If (ch >= "א" And ch <= "ת") Then

            RBtnAnd.Checked = False
            RBtnVe.Checked = True
            m_strLang = " ו"
        End If
    End Sub


    Private Sub txtFatherName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    Private Sub txtFatherName_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs)

    End Sub
    Private Sub txtFatherName_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Runs on text changes of both wedding date boxes. It first clears one-shot error states, then
    ''' enables ChkShowBothFam when both family names are filled. Last, it shows or hides
    ''' BtnSaveOrEdit according to the name fields and the single-parent checkboxes.
    ''' </summary>
    Private Sub CheckTreeTxtFileds()

        ' noFamilyClose acts as a one-shot flag. It is reset here while the error label is
        ' stopped, msgStr is cleared and the home button's icon and colour are restored.
        If noFamilyClose = True Then
            noFamilyClose = False
            lblErrorMsgStop()
            msgStr = ""
            ' findIfIconExist works on findIfIconExistStr and sets findIfIconExistBoolean, so the
            ' path must be assigned first. The background image is set only when the flag comes
            ' back true.
            findIfIconExistStr = FBIconPath & "\FB_Home.png"
            findIfIconExist()
            If findIfIconExistBoolean Then
                SetBackgroundIcon(BtnHome, findIfIconExistStr)
                BtnHome.BackgroundImageLayout = ImageLayout.Stretch
            End If
            ' ColorSelectInt 0 means no colour has been chosen, so the button falls back to
            ' DeepSkyBlue. Any other value is read as a packed ARGB integer.
            If ColorSelectInt = 0 Then
                BtnHome.BackColor = Color.DeepSkyBlue
            Else : BtnHome.BackColor = Color.FromArgb(ColorSelectInt)
            End If
            BtnHome.Text = ""
        End If
        If msgStr = "FamilyAlreadyExist" Then
            Call lblErrorMsgStop()
            msgStr = ""
        End If

        ' ChkShowBothFam is only ever enabled here. Clearing either name afterwards does not
        ' disable it again.
        If txtFamilyName.Text <> "" And txtOldFamilyName.Text <> "" Then
            ChkShowBothFam.Enabled = True
        End If
        ' Three combinations allow saving. The first is family and father names filled, mother
        ' empty and chkOneFather checked. The second is family and mother filled, father empty and
        ' chkOneMother checked. The third is all three names filled. Example: family "Cohen",
        ' father "David", mother empty and chkOneFather unchecked matches none of them, so the
        ' save button is hidden.
        If ((txtFamilyName.Text <> "" And txtMotherName.Text = "" And txtFatherName.Text <> "" And chkOneFather.Checked = True) _
            Or (txtFamilyName.Text <> "" And txtFatherName.Text = "" And txtMotherName.Text <> "" And chkOneMother.Checked = True) _
              Or (txtFamilyName.Text <> "" And txtMotherName.Text <> "" And txtFatherName.Text <> "")) Then

            msgStr = ""
            ' A FamUserNumEdit strictly between 20 and 23 leaves the marker "CheckLinkedChild" in
            ' msgStr. Any other value leaves msgStr empty.
            If FamUserNumEdit > 20 And FamUserNumEdit < 23 Then msgStr = "CheckLinkedChild"

            BtnSaveOrEdit.Visible = True
            ' ChangeChildNum is tested on FormFocusFrmFamily, while the other four states are
            ' tested on FormFocusFamily. ListBox1 is enabled only when one of these matches.
            If FormFocusFrmFamily = "ChangeChildNum" Or FormFocusFamily = "AddFamily" Or FormFocusFamily = "AddOnlyFamily" Or FormFocusFamily = "AddFirstFamily" Or FormFocusFamily = "ShowFamilyListChooseExistFam" Then
                ListBox1.Enabled = True
            Else : ListBox1.Enabled = False
            End If

            ' Edit mode is checked after the list rule and overrides it: the list is disabled
            ' again and BtnMoreSettings is shown.
            If FormFocusFrmFamily = "EditFam" Then
                ListBox1.Enabled = False
                BtnMoreSettings.Visible = True
            End If
        Else : BtnSaveOrEdit.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Enter in the mother name moves focus on to the family name.
    ''' </summary>
    Private Sub txtMotherName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMotherName.KeyDown
        If e.KeyData = Keys.Enter Then
            txtFamilyName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same character filter as the father name but does no language detection, so only
    ''' typing in the father name switches the conjunction.
    ''' </summary>
    Private Sub txtMotherName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMotherName.KeyPress

        If e.KeyChar = ChrW(Keys.Back) Then
        Else
            ch = e.KeyChar
            Call KeyAllowOnlyWords()
            If (KeyAllowed = False) Then
                e.KeyChar = ChrW(0)
                Return
            End If
        End If

    End Sub

    Private Sub txtMotherName_TextChanged(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Enter in the family name moves focus to the former family name.
    ''' </summary>
    Private Sub txtFamilyName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFamilyName.KeyDown
        If e.KeyData = Keys.Enter Then
            txtOldFamilyName.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Same filter as the other name boxes; a rejected key is replaced by ChrW(0) and never
    ''' inserted.
    ''' </summary>
    Private Sub txtFamilyName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFamilyName.KeyPress


        If e.KeyChar = ChrW(Keys.Back) Then
        Else
            ch = e.KeyChar
            Call KeyAllowOnlyWords()
            If (KeyAllowed = False) Then
                e.KeyChar = ChrW(0)
                Return
            End If
        End If

    End Sub


    Private Sub txtFamilyName_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub PnlTop_Paint(sender As Object, e As PaintEventArgs) Handles PnlTop.Paint

    End Sub

    Private Sub RBtnMale_CheckedChanged(sender As Object, e As EventArgs)

    End Sub


    Private Sub RBtnFeMale_CheckedChanged(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Stores "PnlAddFamily" in the next FamilyFormFocus slot, so each click adds one entry to the
    ''' panel history. The title follows aLang, and any value other than "Heb" or "Eng" leaves
    ''' Me.Text unchanged. The add form is then prepared by ChooseToAddNewFam.
    ''' </summary>
    Private Sub BtnNewFam_Click(sender As Object, e As EventArgs) Handles BtnNewFam.Click
        FormFocusNum = FormFocusNum + 1
        FamilyFormFocus(FormFocusNum) = "PnlAddFamily"
        If aLang = "Heb" Then Me.Text = "רשום את הפרטים של המשפחה החדשה"
        If aLang = "Eng" Then Me.Text = "Write Inforamtion of the New Family"
        Call PnlFocus()
        Call ChooseToAddNewFam()
    End Sub

    Private Sub PnlMin_Paint(sender As Object, e As PaintEventArgs) Handles PnlMin.Paint

    End Sub

    Private Sub RBtnMale_Click(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Builds the two headline labels that say which gender and parent role the person will take.
    ''' It then picks the next panel from the family count returned by CheckNumberOfFamilies.
    ''' </summary>
    Private Sub ShowAddFamOrFromExist()
        Dim StrUserSetMin, StrUserSetMin2 As String
        ' Only 1 gives the male word here, and every other value gives the female word. The Hebrew
        ' StrUserSetMin2 lines test 0 and 1 separately, so any other value leaves StrUserSetMin2
        ' unassigned.
        If FamUserMinEditTmp = 1 Then
            If aLang = "Heb" Then StrUserSetMin = "בן"
            If aLang = "Eng" Then StrUserSetMin = "Male"
        Else : If aLang = "Heb" Then StrUserSetMin = "בת"
            If aLang = "Eng" Then StrUserSetMin = "Female"
        End If
        If FamUserNumEdit < 21 Then
            If aLang = "Heb" Then
                ' An unnamed child is identified by number. For example, FamUserNumEdit 3 with
                ' FamUserMinEditTmp 1 in English gives "Gender Set to Child Num 3 Is Male". A
                ' named person is shown by name and role instead.
                If FamUserNameEdit = "" Then
                    If FamUserMinEditTmp = 1 Then StrUserSetMin2 = "לילד מספר " & FamUserNumEdit
                    If FamUserMinEditTmp = 0 Then StrUserSetMin2 = "לילדה מספר " & FamUserNumEdit
                    lblNewOrExistFamilyTop.Text = "המין שנקבע " & StrUserSetMin2 & " הוא " & StrUserSetMin
                    If FamUserMinEditTmp = 1 Then lblNewOrExistFamilyUnder.Text = "יהיה האבא במשפחה שתוקם - שתצוין"
                    If FamUserMinEditTmp = 0 Then lblNewOrExistFamilyUnder.Text = "תיהיה האמא במשפחה שתקום - שתצוין"
                Else
                    If FamUserMinEditTmp = 1 Then lblNewOrExistFamilyUnder.Text = "הוספת משפחה ל" & FamUserNameEdit & " כאבא"
                    If FamUserMinEditTmp = 0 Then lblNewOrExistFamilyUnder.Text = "הוספת משפחה ל" & FamUserNameEdit & " כאמא"
                End If
            End If
            If aLang = "Eng" Then
                If FamUserNameEdit = "" Then
                    StrUserSetMin2 = "to Child Num " & FamUserNumEdit
                    lblNewOrExistFamilyTop.Text = "Gender Set " & StrUserSetMin2 & " Is " & StrUserSetMin
                    If FamUserMinEditTmp = 1 Then lblNewOrExistFamilyUnder.Text = "Will be the Father in the Family"
                    If FamUserMinEditTmp = 0 Then lblNewOrExistFamilyUnder.Text = "Will be the Mother in the Family"
                Else
                    If FamUserMinEditTmp = 1 Then lblNewOrExistFamilyUnder.Text = "Add Family to " & FamUserNameEdit & " as a Father"
                    If FamUserMinEditTmp = 0 Then lblNewOrExistFamilyUnder.Text = "Add Family to " & FamUserNameEdit & " as a Mother"

                End If
            End If
        Else : lblNewOrExistFamilyUnder.Text = Me.Text
        End If

        ' CheckNumberOfFamilies fills MaxFamilyRows. At 1 or fewer the choice panel is skipped and
        ' the add form is prepared directly; otherwise the new-or-existing panel is recorded.
        Call CheckNumberOfFamilies()
        If MaxFamilyRows <= 1 Then
            FamilyFormFocus(FormFocusNum) = "PnlAddFamily"
            Call ChooseToAddNewFam()
        Else
            FamilyFormFocus(FormFocusNum) = "PnlNewOrExistFamily"
        End If

    End Sub
    ''' <summary>
    ''' Below 21, FamUserNumEdit hands the work to LoadAddUserInfo. From 21 on, every parent, name
    ''' and date field is reset to blank and enabled, and dates get the empty mask text and a white
    ''' background.
    ''' </summary>
    Private Sub ChooseToAddNewFam()

        If FamUserNumEdit < 21 Then
            Call LoadAddUserInfo()

        Else
            m_StrParentOneSet = "Non"
            txtMotherName.Enabled = True
            txtMotherDate.Enabled = True
            txtMotherName.Text = ""
            ' "  /  /" is how an empty date mask displays. RefreshView compares against the same
            ' literal, so both places must keep the same format.
            txtMotherDate.Text = "  /  /"
            txtMotherDate.BackColor = Color.White
            txtFatherName.Enabled = True
            txtFatherDate.Enabled = True
            txtFatherName.Text = ""
            txtFatherDate.Text = "  /  /"
            txtFatherDate.BackColor = Color.White
            txtFamilyName.Text = ""
            txtOldFamilyName.Text = ""
            txtWedDate.Text = "  /  /"
            txtWedDate.BackColor = Color.White
            txtHebWedDate.Text = ""
            ' Codes 21 and 23 take the family name from m_StrFamName, and 22 and 24 take it from
            ' m_StrImaFamName. Code 23 also prefills the father and code 24 the mother.
            If FamUserNumEdit = 21 Or FamUserNumEdit = 23 Then txtFamilyName.Text = m_StrFamName
            If FamUserNumEdit = 22 Or FamUserNumEdit = 24 Then txtFamilyName.Text = m_StrImaFamName
            If FamUserNumEdit = 23 Then
                txtFatherName.Text = FamUserNameEdit
                ' If FamUserDateEdit equals one of the listed literals for its length code, the
                ' father's date box is cleared instead of filled.
                If FamUserDateEdit = "11/11/1111" Or (FamUserDateEditLong = "4" And FamUserDateEdit = "1111") Or (FamUserDateEditLong = "6" And FamUserDateEdit = "11/1111") Or (FamUserDateEditLong = "8" And FamUserDateEdit = "11/11/1111") Then
                    txtFatherDate.Text = ""
                Else
                    ' Length codes pad the stored date to the full dd/mm/yyyy mask. With "4",
                    ' "1950" becomes "00/00/1950"; with "6", "05/1950" becomes "00/05/1950"; with
                    ' "8" the date is copied as is. Any other code leaves the empty mask set
                    ' above.
                    If FamUserDateEditLong = "4" Then txtFatherDate.Text = "00/00/" & FamUserDateEdit
                    If FamUserDateEditLong = "6" Then txtFatherDate.Text = "00/" & FamUserDateEdit
                    If FamUserDateEditLong = "8" Then txtFatherDate.Text = FamUserDateEdit
                End If
            End If
            ' Same prefill as code 23, but applied to the mother's name and date boxes.
            If FamUserNumEdit = 24 Then
                txtMotherName.Text = FamUserNameEdit
                If FamUserDateEdit = "11/11/1111" Or (FamUserDateEditLong = "4" And FamUserDateEdit = "1111") Or (FamUserDateEditLong = "6" And FamUserDateEdit = "11/1111") Or (FamUserDateEditLong = "8" And FamUserDateEdit = "11/11/1111") Then
                    txtMotherDate.Text = ""
                Else
                    If FamUserDateEditLong = "4" Then txtMotherDate.Text = "00/00/" & FamUserDateEdit
                    If FamUserDateEditLong = "6" Then txtMotherDate.Text = "00/" & FamUserDateEdit
                    If FamUserDateEditLong = "8" Then txtMotherDate.Text = FamUserDateEdit
                End If
            End If
        End If
    End Sub

    Private Sub PnlChooseMin_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub RBtnFeMale_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnBack_MouseLeave(sender As Object, e As EventArgs) Handles BtnBack.MouseLeave

    End Sub

    Private Sub BtnBack_MouseMove(sender As Object, e As MouseEventArgs) Handles BtnBack.MouseMove


    End Sub

    Private Sub BtnHome_MouseLeave(sender As Object, e As EventArgs) Handles BtnHome.MouseLeave

    End Sub

    Private Sub BtnHome_MouseMove(sender As Object, e As MouseEventArgs) Handles BtnHome.MouseMove

    End Sub

    Private Sub BtnSaveOrEdit_MouseLeave(sender As Object, e As EventArgs) Handles BtnSaveOrEdit.MouseLeave

    End Sub

    Private Sub BtnSaveOrEdit_MouseMove(sender As Object, e As MouseEventArgs) Handles BtnSaveOrEdit.MouseMove

    End Sub

    Private Sub BtnNewFam_MouseLeave(sender As Object, e As EventArgs) Handles BtnNewFam.MouseLeave

    End Sub

    Private Sub BtnNewFam_MouseMove(sender As Object, e As MouseEventArgs) Handles BtnNewFam.MouseMove


    End Sub

    ''' <summary>
    ''' FormFocusList is set before the list dialog opens, so the dialog is already in this mode
    ''' when it loads.
    ''' </summary>
    Private Sub BtnExistFam_Click(sender As Object, e As EventArgs) Handles BtnExistFam.Click
        FormFocusList = "ShowFamilyListChooseExistFam"
        frmListShow()
    End Sub

    ''' <summary>
    ''' Uses the My.Forms default instance of Frmlist. RightToLeft 1 is Yes (Hebrew) and 0 is No
    ''' (English). ShowDialog blocks until the list closes. Setting m1 to Nothing only drops the
    ''' local reference, not the default instance.
    ''' </summary>
    Private Sub frmListShow()
        Dim m1 As Frmlist
        m1 = My.Forms.Frmlist
        If aLang = "Heb" Then m1.RightToLeft = 1
        If aLang = "Eng" Then m1.RightToLeft = 0
        m1.ShowDialog()
        m1 = Nothing
    End Sub

    Private Sub BtnExistFam_MouseLeave(sender As Object, e As EventArgs) Handles BtnExistFam.MouseLeave

    End Sub

    Private Sub BtnExistFam_MouseMove(sender As Object, e As MouseEventArgs) Handles BtnExistFam.MouseMove


    End Sub

    Private Sub PnlNewOrExistFamily_Paint(sender As Object, e As PaintEventArgs) Handles PnlNewOrExistFamily.Paint


    End Sub
    Private Sub BtnRemoveLinkedFam_Click(sender As Object, e As EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub BtnRemoveLinkedFamYes_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PnlRemoveLink_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub BtnRemoveLinkedFamNO_MouseLeave(sender As Object, e As EventArgs)

    End Sub


    Private Sub BtnRemoveLinkedFamNO_MouseMove(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub BtnRemoveLinkedFamYes_MouseLeave(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnRemoveLinkedFamYes_MouseMove(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub lbl2Fam_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub lblSetMIn_Click(sender As Object, e As EventArgs) Handles lblSetMIn.Click

    End Sub

    Private Sub TlpChild_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub lblRemoveLinkedFam_Click(sender As Object, e As EventArgs)


    End Sub
    ''' <summary>
    ''' Clears the error label and paints it with ColorSelectIntLow. It also stops TmrMessage and
    ''' resets snia to 0, the same value ListBox1_KeyPress uses when it starts the timer.
    ''' </summary>
    Private Sub lblErrorMsgStop()
        lblError.Text = ""
        lblError.BackColor = Color.FromArgb(ColorSelectIntLow)
        TmrMessage.Enabled = False
        snia = 0
    End Sub

    ''' <summary>
    ''' Typing in the list is not accepted. The save button is hidden, the text is cleared and a
    ''' message tells the user to pick from the list, with TmrMessage started from snia 0.
    ''' </summary>
    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs)

        BtnSaveOrEdit.Visible = False
        ListBox1.Text = ""
        If aLang = "Heb" Then lblError.Text = "בחר את מספר הילדים מהרשימה"
        If aLang = "Eng" Then lblError.Text = "Choose Child Number from the List"
        TmrMessage.Enabled = True
        snia = 0

    End Sub

    Private Sub ListBox1_MouseClick(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub ListBox1_MouseDoubleClick(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub ListBox1_SelectedIndexChanged_1(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Enter in the former family name moves focus to the wedding date.
    ''' </summary>
    Private Sub txtOldFamilyName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOldFamilyName.KeyDown
        If e.KeyData = Keys.Enter Then
            txtWedDate.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as the other name boxes.
    ''' </summary>
    Private Sub txtOldFamilyName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtOldFamilyName.KeyPress


        If e.KeyChar = ChrW(Keys.Back) Then
        Else
            ch = e.KeyChar
            Call KeyAllowOnlyWords()
            If (KeyAllowed = False) Then
                e.KeyChar = ChrW(0)
                Return
            End If
        End If

    End Sub

    Private Sub txtOldFamilyName_TextChanged(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Refreshing on each key release keeps the conversion buttons and the mismatch colours in step
    ''' with what is typed.
    ''' </summary>
    Private Sub txtHebWedDate_KeyUp(sender As Object, e As KeyEventArgs)


        Call RefreshView()

    End Sub

    ''' <summary>
    ''' Any change to the Hebrew wedding date re-runs the save-button check.
    ''' </summary>
    Private Sub txtHebWedDate_TextChanged(sender As Object, e As EventArgs)

        Call CheckTreeTxtFileds()
    End Sub

    Private Sub RefreshViewNotUse()

        If txtWedDate.MaskFull = False Then
            lblDateSyntaxOk = False
        End If
        If lblDateSyntaxOk = True And txtHebWedDate.Text <> "" Then
            BtnConvertGtoH.Enabled = False
            BtnConvertHtoG.Enabled = False
        ElseIf lblDateSyntaxOk = True And txtHebWedDate.Text = "" Then
            BtnConvertGtoH.Enabled = True
            BtnConvertHtoG.Enabled = False
        ElseIf lblDateSyntaxOk = False And txtHebWedDate.Text <> "" Then
            BtnConvertGtoH.Enabled = False
            BtnConvertHtoG.Enabled = True
        ElseIf lblDateSyntaxOk = False And txtHebWedDate.Text = "" Then
            BtnConvertGtoH.Enabled = False
            BtnConvertHtoG.Enabled = False
        End If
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


    End Sub

    Private Sub BtnConvertHtoG_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Clears any error first. It then sets the conversion buttons: a valid Gregorian date with an
    ''' empty Hebrew date enables only GtoH; an invalid Gregorian date with a Hebrew date enables
    ''' only HtoG; both filled or neither disables both. Enabled buttons are cyan, disabled ones
    ''' AliceBlue. Last, it compares the two wedding dates.
    ''' </summary>
    Private Sub RefreshView()


        lblError.Text = ""
        lblErrorMsgStop()

        'New Days - Convert UI 
        If lblWedDateSyntaxOk = True And txtHebWedDate.Text <> "" Then
            BtnConvertGtoH.Enabled = False
            BtnConvertHtoG.Enabled = False
        ElseIf lblWedDateSyntaxOk = True And txtHebWedDate.Text = "" Then
            BtnConvertGtoH.Enabled = True
            BtnConvertHtoG.Enabled = False
        ElseIf lblWedDateSyntaxOk = False And txtHebWedDate.Text <> "" Then
            BtnConvertGtoH.Enabled = False
            BtnConvertHtoG.Enabled = True
        ElseIf lblWedDateSyntaxOk = False And txtHebWedDate.Text = "" Then
            BtnConvertGtoH.Enabled = False
            BtnConvertHtoG.Enabled = False
        End If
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
        'End Of Converting BTn


        ' Dates Equles Or Not ? Check Wedding 
        If (txtWedDate.MaskFull = True Or (txtWedDate.MaskFull = False And txtHebWedDate.Text <> "")) AndAlso (txtWedDate.Text <> "  /  /" And lblWedDateSyntaxOk = True) Then

            ' m_StrDSize decides how much of the masked text is compared, and Mid is 1-based. For
            ' "12/05/1980", size "4" gives "00/00/1980" and size "6" gives "00/05/1980"; sizes "8"
            ' and "0" use the text as is. Any other size leaves strEngDateCompare as it was.
            If m_StrDSize = "4" Then strEngDateCompare = "00/00/" & Mid(txtWedDate.Text, 7, 4)
            If m_StrDSize = "6" Then strEngDateCompare = "00/" & Mid(txtWedDate.Text, 4, 7)
            If m_StrDSize = "8" Or m_StrDSize = "0" Then strEngDateCompare = txtWedDate.Text
            strHebDateCompare = txtHebWedDate.Text

            ' DatesAreNotEqule works on the two compare strings set above and sets
            ' strDateCompareConflict. A mismatch is shown only when ShowHebDates holds the string
            ' "True".
            Call DatesAreNotEqule()
            If strDateCompareConflict = True And ShowHebDates = "True" Then
                If aLang = "Heb" Then lblError.Text = "ת. לידה עברי ולועזי לא תואמים"
                If aLang = "Eng" Then lblError.Text = "Hebrew and English Birth Dates are Differnet"
                BtnConvertGtoH.Enabled = True
                BtnConvertGtoH.BackColor = Color.Cyan
                BtnConvertHtoG.Enabled = True
                BtnConvertHtoG.BackColor = Color.Cyan
                txtHebWedDate.BackColor = Color.Orange
                txtWedDate.BackColor = Color.Orange
                ' On a conflict, both buttons are enabled and both boxes turn orange. The flag is
                ' then cleared, so it reads False until DatesAreNotEqule next sets it.
                strDateCompareConflict = False
            Else
                ' With no shown conflict, both boxes go white and both buttons go AliceBlue,
                ' whatever Enabled state the table above gave them.
                txtHebWedDate.BackColor = Color.White
                txtWedDate.BackColor = Color.White
                BtnConvertGtoH.BackColor = Color.AliceBlue
                BtnConvertHtoG.BackColor = Color.AliceBlue
            End If
        End If


    End Sub

    Private Sub BtnConvertGtoH_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub TableLayoutPanel3_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Any change to the Gregorian wedding date re-runs the save-button check.
    ''' </summary>
    Private Sub txtWedDate_TextChanged(sender As Object, e As EventArgs)
        Call CheckTreeTxtFileds()
    End Sub

    Private Sub txtWedDate_Validated(sender As Object, e As EventArgs)

    End Sub
End Class
