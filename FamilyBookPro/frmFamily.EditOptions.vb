' Drives the family edit screen. Date and name validators clean user input through shared fields,
' the edit buttons switch the form into one of several modes, a timer blinks error messages, and a
' helper snapshots two user records for comparison. Each mode button records its mode in
' FormFocusFrmFamily and sets a Hebrew or English title and footer from aLang. It then shows
' either the parents panel or the children panel and enables only the controls that mode may
' change. Child controls live in arrays indexed from 1 up to the child count held as text in
' ListBox1. Validators pass text through the form-wide checkString field, so each one must load
' it, call the checker, then copy it back, in that order.
Imports System.Threading
Imports System.Security
Imports System.Security.Cryptography
Imports System.Management
Imports System.Data.SqlClient
Imports OleDb
Imports System.Drawing.Imaging
Imports System.Convert
Partial Public Class frmFamily
    Inherits System.Windows.Forms.Form

#Region "Default Variables"

#End Region
#Region "General Variables"
#End Region
#Region "Arrays"
#End Region

    ''' <summary>
    ''' Classifies the wedding date by which parts are zero and records the result in m_StrDSize:
    ''' "4" for year only, "6" for month and year, "8" for a full valid date, "1" for bad input. For
    ''' example, "00/00/1950" is not a date and its first two groups are both "00", so it is
    ''' accepted as year only and the Gregorian-to-Hebrew button is enabled.
    ''' </summary>
    Private Sub txtWedDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim x5, x6 As String
        Dim input As System.Windows.Forms.MaskedTextBox = CType(sender, System.Windows.Forms.MaskedTextBox)
        ' x5 and x6 are the first and second two-character groups of the masked text, read before
        ' any checks so every branch can test them.
        x5 = Mid(txtWedDate.Text, 1, 2)
        x6 = Mid(txtWedDate.Text, 4, 2)

        ' This block runs for anything that is not a complete valid date, so partial dates with
        ' zero groups are accepted here rather than rejected.
        If (IsDate(txtWedDate.Text) = False Or txtWedDate.MaskFull = False) Then
            ''''Year Only''''
            If (x5 = "00" And x6 = "00") Then
                m_StrDSize = "4"
                txtWedDate.BackColor = Color.AliceBlue
                BtnConvertGtoH.Enabled = True
                lblDateSyntaxOk = True
                ''''Month & Year''''
            ElseIf (x5 = "00") Then
                m_StrDSize = "6"
                txtWedDate.BackColor = Color.AliceBlue
                BtnConvertGtoH.Enabled = True
                lblDateSyntaxOk = True
            ElseIf (txtWedDate.Text <> "  /  /") Then
                txtWedDate.BackColor = Color.Yellow
                m_StrDSize = "1"
                BtnConvertGtoH.Enabled = False
                lblDateSyntaxOk = False
                ' Leaving here skips RefreshView, so the view is not redrawn from a rejected date
                ' while the field stays yellow.
                Exit Sub
            End If
        End If
        ' A full valid date is handed to DateCulture through the shared DateCultureStr field. The
        ' exact value "11/11/1111" skips this block and keeps whatever size the earlier block set.
        If (IsDate(txtWedDate.Text) = True And txtWedDate.Text <> "11/11/1111") Then
            DateCultureStr = txtWedDate.Text
            DateCulture() 'Calls Function to convert for another Culture
            lblDateSyntaxOk = True
            m_StrDSize = "8"
        End If
        RefreshView()
    End Sub

    Private Sub BtnMoreSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnMoreSettings_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnMoreSettings_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub BtnShowChild_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnShowChild_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    ''' <summary>
    ''' Hides the full settings table and brings back the button that reopens it.
    ''' </summary>
    Private Sub btnHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TlpSetAll.Visible = False
        BtnMoreSettings.Visible = True
    End Sub

    Private Sub BtnMoreSettings_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RectangleShape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Each tick advances snia. Ticks 1 to 8 alternate the error label between yellow and
    ''' ColorSelectIntLow, giving four blinks, and from tick 10 on the message is stopped and the
    ''' Home button is restored. BtnSpecialOptions_Click restarts the sequence by zeroing snia and
    ''' enabling the timer.
    ''' </summary>
    Private Sub TmrMessage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrMessage.Tick
        snia += 1
        If snia >= 10 Then
            lblErrorMsgStop()
            noFamilyClose = False
            findIfIconExistStr = FBIconPath & "\FB_Home.png"
            ' findIfIconExist reads findIfIconExistStr and reports through findIfIconExistBoolean,
            ' so the image is loaded only when that flag comes back True.
            findIfIconExist()
            If findIfIconExistBoolean = True Then
                BtnHome.BackgroundImage = Image.FromFile(findIfIconExistStr)
                BtnHome.BackgroundImageLayout = ImageLayout.Stretch
            End If

            ' ColorSelectInt is numeric, so comparing it with Nothing tests for zero; zero means
            ' no chosen color and the button falls back to DeepSkyBlue.
            If ColorSelectInt = Nothing Then
                BtnHome.BackColor = Color.DeepSkyBlue
            Else
                BtnHome.BackColor = Color.FromArgb(ColorSelectInt)
            End If
            ' Only "Heb" and "Eng" set the caption; any other aLang value leaves the previous
            ' text.
            If aLang = "Heb" Then
                BtnHome.Text = "בית"
            End If
            If aLang = "Eng" Then
                BtnHome.Text = "Home"
            End If
        End If
        lblError.Visible = True
        If snia = 1 Then
            lblError.BackColor = Color.Yellow
        End If
        If snia = 2 Then
            lblError.BackColor = Color.FromArgb(ColorSelectIntLow)
        End If
        If snia = 3 Then
            lblError.BackColor = Color.Yellow
        End If
        If snia = 4 Then
            lblError.BackColor = Color.FromArgb(ColorSelectIntLow)
        End If
        If snia = 5 Then
            lblError.BackColor = Color.Yellow
        End If
        If snia = 6 Then
            lblError.BackColor = Color.FromArgb(ColorSelectIntLow)
        End If
        If snia = 7 Then
            lblError.BackColor = Color.Yellow
        End If
        If snia = 8 Then
            lblError.BackColor = Color.FromArgb(ColorSelectIntLow)
        End If

    End Sub


    ''' <summary>
    ''' The name validators share one pattern: copy the text into checkString, let checkLettersOnly
    ''' clean it in place, then write it back. Calling the checker without loading checkString first
    ''' would process another field's leftover text.
    ''' </summary>
    Private Sub txtFatherName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFatherName.Validating
        checkString = txtFatherName.Text
        checkLettersOnly()
        txtFatherName.Text = checkString
    End Sub
    Private Sub txtMotherName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMotherName.Validating
        checkString = txtMotherName.Text
        checkLettersOnly()
        txtMotherName.Text = checkString
    End Sub
    Private Sub txtFamilyName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFamilyName.Validating
        checkString = txtFamilyName.Text
        checkLettersOnly()
        txtFamilyName.Text = checkString
    End Sub
    Private Sub txtOldFamilyName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOldFamilyName.Validating
        checkString = txtOldFamilyName.Text
        checkLettersOnly()
        txtOldFamilyName.Text = checkString
    End Sub
    Private Sub txtHebWedDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHebWedDate.Validating
        checkString = txtHebWedDate.Text
        checkLettersOnly()
        txtHebWedDate.Text = checkString
    End Sub
    Private Sub ListBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ListChildNumValidate()
    End Sub
    ''' <summary>
    ''' Runs the numbers-only check on the child count text through the same shared checkString
    ''' field.
    ''' </summary>
    Private Sub ListChildNumValidate()
        checkString = ListBox1.Text
        checkNumbersOnly()
        If checkString = "" Then
            checkString = ""
        End If
    End Sub
    ''' <summary>
    ''' Both radio buttons route to CheckTreeTxtFileds, so changing either choice rechecks the tree
    ''' text fields.
    ''' </summary>
    Private Sub RBtnVe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTreeTxtFileds()
    End Sub

    Private Sub RBtnAnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTreeTxtFileds()
    End Sub
    Private Sub txtFatherDate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub txtFatherDate_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs)

    End Sub
    Private Sub txtFatherDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtMotherDate_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs)

    End Sub

    Private Sub txtMotherDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ChkShowBothFam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chkFather_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Besides rechecking the tree fields, ticking or clearing this box hides the more-settings
    ''' button.
    ''' </summary>
    Private Sub chkMother_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckTreeTxtFileds()
        BtnMoreSettings.Visible = False
    End Sub

    Private Sub chkMono_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Every parent field is enabled first and then the absent parent's pair is disabled, so state
    ''' left over from another mode cannot carry over. With m_StrParentOneSet = "Mother" only the
    ''' mother's name and date stay editable; with "Father" only the father's do.
    ''' </summary>
    Private Sub BtnEditFam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditFam.Click
        FormFocusFrmFamily = "EditFamInfo"
        LblDown.Text = ""
        If aLang = "Heb" Then
            Me.Text = "עריכת פרטי משפחה - " & ShowLoaderString
        End If
        If aLang = "Eng" Then
            Me.Text = "Edit Family Info - " & ShowLoaderString
        End If
        TlpChild.Visible = False
        TlPnlParents.Visible = True
        PnlEditOptions.Visible = False
        txtFatherName.Enabled = True
        txtFatherDate.Enabled = True
        txtMotherName.Enabled = True
        txtMotherDate.Enabled = True
        If m_StrParentOneSet = "Mother" Then
            txtFatherName.Enabled = False
            txtFatherDate.Enabled = False
        End If
        If m_StrParentOneSet = "Father" Then
            txtMotherName.Enabled = False
            txtMotherDate.Enabled = False
        End If
        txtFamilyName.Enabled = True
        txtOldFamilyName.Enabled = True
        txtWedDate.Enabled = True
        txtHebWedDate.Enabled = True
        RBtnVe.Enabled = True
        RBtnAnd.Enabled = True
        ChkShowBothFam.Enabled = True
        ' Child-related controls are locked in this mode so only family-level data can change.
        BtnMoreSettings.Enabled = False
        BtnShowChild.Enabled = False
        ListBox1.Enabled = False
        TlpSetAll.Visible = False
        BtnMoreSettings.Enabled = False
        BtnBack.Visible = True

    End Sub

    Private Sub BtnEditFam_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEditFam.MouseLeave

    End Sub
    Private Sub BtnEditFam_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnEditFam.MouseMove

    End Sub
    ''' <summary>
    ''' Locks every family field and leaves only ListBox1, the child count, editable; the footer
    ''' warns that lowering the count deletes children permanently.
    ''' </summary>
    Private Sub BtnChangeChildNum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnChangeChildNum.Click
        FormFocusFrmFamily = "ChangeChildNum"
        If aLang = "Heb" Then
            Me.Text = "שינוי מספר הילדים - " & ShowLoaderString
            LblDown.Text = "הפחתה במספר הילדים תמחוק אותם לצמיתות"
        End If
        If aLang = "Eng" Then
            Me.Text = "Change Child Number - " & ShowLoaderString
            LblDown.Text = "Reduce of Child Num will Delete them Permanently"
        End If
        TlpChild.Visible = False
        TlPnlParents.Visible = True
        PnlEditOptions.Visible = False
        txtFatherName.Enabled = False
        txtFatherDate.Enabled = False
        txtMotherName.Enabled = False
        txtMotherDate.Enabled = False
        txtFamilyName.Enabled = False
        txtOldFamilyName.Enabled = False
        txtWedDate.Enabled = False
        txtHebWedDate.Enabled = False
        RBtnVe.Enabled = False
        RBtnAnd.Enabled = False
        ChkShowBothFam.Enabled = False
        BtnMoreSettings.Enabled = False
        BtnConvertGtoH.Enabled = False
        BtnConvertHtoG.Enabled = False
        BtnShowChild.Enabled = False

        TlpSetAll.Visible = False
        ListBox1.Enabled = True
        Dim childnumloopstart As Int32
        childnumloopstart = 1
        ' ListBox1.Text is converted to the loop bound, so it must hold a whole number. With "3",
        ' the selection boxes of children 1 to 3 are shown and their order lists hidden.
        For Int1 As Int32 = childnumloopstart To ListBox1.Text
            arrChk1(Int1).Visible = True
            arrLst1(Int1).Visible = False
        Next
        BtnBack.Visible = True
    End Sub

    Private Sub BtnChangeChildNum_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnChangeChildNum.MouseLeave

    End Sub

    Private Sub BtnChangeChildNum_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnChangeChildNum.MouseMove

    End Sub

    ''' <summary>
    ''' Swaps the parents panel for the children panel, docking the child table to fill the form and
    ''' undocking the parents table so it takes no space.
    ''' </summary>
    Private Sub BtnEditChildInf_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEditChildInf.Click
        FormFocusFrmFamily = "EditChildInf"
        If aLang = "Heb" Then
            Me.Text = "עריכת פרטי הילדים - " & ShowLoaderString
            LblDown.Text = "ילד נשוי ניתן לערוך בעריכת המשפחה בה הוא הורה"
        End If
        If aLang = "Eng" Then
            Me.Text = "Edit Child Info - " & ShowLoaderString
            LblDown.Text = "Merried Child can be Edit in the Family where he is Parent"
        End If
        TlPnlParents.Visible = False
        TlPnlParents.Dock = DockStyle.None
        PnlEditOptions.Visible = False
        TlpChild.Dock = DockStyle.Fill
        TlpChild.Visible = True
        Dim childnumloopstart As Int32
        childnumloopstart = 1
        For Int1 As Int32 = childnumloopstart To ListBox1.Text
            arrOptPnl(Int1).Visible = True
            arrPic(Int1).Visible = True
            arrTxtName(Int1).Visible = True
            arrTxtDate(Int1).Visible = True
            arrLbl(Int1).Visible = True
            arrLst1(Int1).Visible = False
            arrChk1(Int1).Visible = False
            ' A zero in m_StrUsersLoadFamId means the child is fully editable. Otherwise the name
            ' and the two option controls are locked, matching the footer that such a child is
            ' edited in the family where it is a parent. In that case the date box keeps whatever
            ' Enabled state it already had.
            If m_StrUsersLoadFamId(Int1) = 0 Then
                arrTxtDate(Int1).Enabled = True
                arrTxtName(Int1).Enabled = True
                arrOptBat(Int1).Enabled = True
                arrOptBen(Int1).Enabled = True
            Else
                arrTxtName(Int1).Enabled = False
                arrOptBat(Int1).Enabled = False
                arrOptBen(Int1).Enabled = False
            End If
        Next
        BtnBack.Visible = True
    End Sub

    Private Sub BtnEditChildInf_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEditChildInf.MouseLeave

    End Sub

    Private Sub BtnEditChildInf_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnEditChildInf.MouseMove

    End Sub

    ''' <summary>
    ''' Lets the user renumber children: each child gets a list of positions 1 to N preset to its
    ''' current position, and everything else on the row is read-only.
    ''' </summary>
    Private Sub BtnChangeChildOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnChangeChildOrder.Click
        FormFocusFrmFamily = "ChangeChildOrder"
        If aLang = "Heb" Then
            Me.Text = "שינוי סדר הילדים - " & ShowLoaderString
            LblDown.Text = "שינוי סדר הילדים לא ישפיע על הקישורים"
        End If
        If aLang = "Eng" Then
            Me.Text = "Change Child Order - " & ShowLoaderString
            LblDown.Text = "Change Child Order will not affect the Existing Connections"
        End If
        PnlEditOptions.Visible = False
        TlPnlParents.Visible = False
        TlPnlParents.Dock = DockStyle.None
        TlpChild.Visible = True
        TlpChild.Dock = DockStyle.Fill
        ' For N = 3, each child's list is cleared and refilled with 1, 2, 3, and then child 2's
        ' list is set to show 2. Clearing first keeps repeated clicks from piling up duplicate
        ' entries.
        For Int1 As Int32 = 1 To ListBox1.Text
            arrLst1(Int1).Items.Clear()
            For Int2 As Int32 = 1 To ListBox1.Text
                arrOptPnl(Int1).Visible = True
                arrPic(Int1).Visible = True
                arrTxtName(Int1).Visible = True
                arrTxtDate(Int1).Visible = True
                arrLbl(Int1).Visible = True
                arrLst1(Int1).Items.Add(Int2)
            Next
            ' arrLst1Addi is set to True just before each list's Text is assigned.
            arrLst1Addi = True
            arrLst1(Int1).Text = Int1
        Next
        ' A second pass shows the lists and hides the selection boxes only after all lists are
        ' filled.
        For Int1 As Int32 = 1 To ListBox1.Text
            arrLst1(Int1).Visible = True
            arrChk1(Int1).Visible = False
            arrTxtDate(Int1).Enabled = False
            arrTxtName(Int1).Enabled = False
            arrOptBat(Int1).Enabled = False
            arrOptBen(Int1).Enabled = False
        Next
        BtnBack.Visible = True
    End Sub

    Private Sub BtnChangeChildOrder_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnChangeChildOrder.MouseLeave

    End Sub

    Private Sub BtnChangeChildOrder_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnChangeChildOrder.MouseMove

    End Sub

    ''' <summary>
    ''' Locks every parent and family field, then opens the settings area through
    ''' BtnMoreSettings_Click_2, passing on the same sender and event arguments.
    ''' </summary>
    Private Sub BtnSpecialOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSpecialOptions.Click
        FormFocusFrmFamily = "SpecialOptions"
        TlpChild.Visible = False
        TlPnlParents.Visible = True
        PnlEditOptions.Visible = False
        txtFatherName.Enabled = False
        txtFatherDate.Enabled = False
        txtMotherName.Enabled = False
        txtMotherDate.Enabled = False
        txtFamilyName.Enabled = False
        txtOldFamilyName.Enabled = False
        RBtnAnd.Enabled = False
        RBtnVe.Enabled = False
        txtWedDate.Enabled = False
        txtHebWedDate.Enabled = False
        ChkShowBothFam.Enabled = False
        BtnConvertGtoH.Enabled = False
        BtnConvertHtoG.Enabled = False
        BtnShowChild.Enabled = False
        ListBox1.Enabled = False

        ''''When Click on Special Options Button it will check if Grosha not available''''
        BtnMoreSettings_Click_2(sender, e)
        BtnBack.Visible = True

        ' A value above zero in either parent's second-family field means divorce cannot be
        ' chosen, so the message is shown and the blink timer is restarted from zero.
        If m_StrAbaGaros > 0 Or m_StrImaGrosa > 0 Then
            If aLang = "Heb" Then
                lblError.Text = "גרושים לא זמין מאחר ולאחד ההורים יש משפחה שניה"
            End If
            If aLang = "Eng" Then
                lblError.Text = "Divorcee is Disabled since a Parent is set with a Second Family"
            End If
            TmrMessage.Enabled = True
            snia = Nothing
            ' The stored m_strParentDivorce code picks the radio button: "0" or "1" selects
            ' divorce, "2" selects widow, and "9" only ticks the second-marriage box. Each of
            ' these listed codes ticks that box.
            If m_strParentDivorce = "1" Or m_strParentDivorce = "0" Then
                rbtDivorse.Checked = True
                ChkSecoundMerried.Checked = True
            End If
            If m_strParentDivorce = "2" Then
                rbtWidow.Checked = True
                ChkSecoundMerried.Checked = True
            End If
            If m_strParentDivorce = "9" Then
                ChkSecoundMerried.Checked = True
            End If
        End If

    End Sub

    Private Sub BtnSpecialOptions_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSpecialOptions.MouseLeave

    End Sub

    Private Sub BtnSpecialOptions_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnSpecialOptions.MouseMove

    End Sub
    Private Sub PnlEditOptions_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlEditOptions.Paint

    End Sub

    ''' <summary>
    ''' Replaces PnlMin with PnlRemoveLink on the same click, so the two panels are not shown
    ''' together.
    ''' </summary>
    Private Sub BtnContinu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnContinu.Click
        PnlMin.Visible = False
        PnlRemoveLink.Visible = True

    End Sub
    Private Sub lblParentsTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub



    ''' <summary>
    ''' Fills slot 1 of the comparison arrays from the user fields already loaded, then loads the
    ''' user in FamUserIdEdit and fills slot 2, so the two records sit side by side. The caller must
    ''' have loaded the first user before calling. Slot 1 has to be copied first because
    ''' loadUserInfo overwrites the same u_Str fields.
    ''' </summary>
    Private Sub CompareTwoUsers()
        Dim usecomp As Int32
        usecomp = 1
        UserBNameComp(usecomp) = u_StrFName
        userMNameComp(usecomp) = u_StrMName
        userONameComp(usecomp) = u_StrOName
        userBFamComp(usecomp) = u_StrBfamName
        userOFamComp(usecomp) = u_StrOfamName
        userimaComp(usecomp) = u_StrImaName
        userabaComp(usecomp) = u_StrAbaName
        userDateComp(usecomp) = u_StrBurnD
        userBritDComp(usecomp) = u_StrBritD
        userbarDComp(usecomp) = u_StrBarD
        userEdateComp(usecomp) = u_StrEend
        userEdateHebComp(usecomp) = u_StrEndHebD
        benbatComp(usecomp) = u_StrMin
        userBurndateHebComp(usecomp) = u_StrBurnHebD
        userInfo1Comp(usecomp) = u_strUserInfo1
        str1Comp(usecomp) = u_StrAddress
        str2Comp(usecomp) = u_StrPhone
        str3Comp(usecomp) = u_StrEmail
        var4Comp(usecomp) = u_StrUserDied
        userInfo2Comp(usecomp) = u_strUserInfo2
        userInfo3Comp(usecomp) = u_strUserInfo3
        ' u_StrUserId stays set to FamUserIdEdit after this method returns.
        u_StrUserId = FamUserIdEdit
        loadUserInfo()
        usecomp = 2
        UserBNameComp(usecomp) = u_StrFName
        userMNameComp(usecomp) = u_StrMName
        userONameComp(usecomp) = u_StrOName
        userBFamComp(usecomp) = u_StrBfamName
        userOFamComp(usecomp) = u_StrOfamName
        userimaComp(usecomp) = u_StrImaName
        userabaComp(usecomp) = u_StrAbaName
        userDateComp(usecomp) = u_StrBurnD
        userBritDComp(usecomp) = u_StrBritD
        userbarDComp(usecomp) = u_StrBarD
        userEdateComp(usecomp) = u_StrEend
        userEdateHebComp(usecomp) = u_StrEndHebD
        benbatComp(usecomp) = u_StrMin
        userBurndateHebComp(usecomp) = u_StrBurnHebD
        userInfo1Comp(usecomp) = u_strUserInfo1
        str1Comp(usecomp) = u_StrAddress
        str2Comp(usecomp) = u_StrPhone
        str3Comp(usecomp) = u_StrEmail
        var4Comp(usecomp) = u_StrUserDied
        userInfo2Comp(usecomp) = u_strUserInfo2
        userInfo3Comp(usecomp) = u_strUserInfo3
    End Sub

    Private Sub BtnRemoveLinkedFamNO_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnRemoveLinkedFamYes_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblRemoveLinkedFam_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnRemoveLinkedFamNO_MouseLeave1(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnRemoveLinkedFamNO_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub BtnRemoveLinkedFamYes_MouseLeave1(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnRemoveLinkedFamYes_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
End Class
