' Builds and saves edits made in the family form's option panels, working through shared form
' fields and one OleDb connection, dataset and adapter that every routine reopens, clears and
' refills. SaveLinkedFam fills the link-confirmation panel and calls GetLinkedUserId for user
' numbers above 22. ChangeChildOrderSave swaps two child numbers in tbl_child_fam, and
' updateChangedUserInfo writes one tbl_user row back. ChangeChildNum adds or removes child slots.
' specialOptionEdit and specialOptionSave turn the marital-status and single-parent controls into
' family fields; only the edit version creates or deletes parent users.
Imports OleDb
Partial Public Class frmFamily
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the reused remove-link panel so it asks whether to link the edited user to another
    ''' family. User numbers below 21 are treated as children, 21 and 22 as father and mother, and
    ''' higher numbers as parent slots resolved through GetLinkedUserId.
    ''' </summary>
    Private Sub SaveLinkedFam()
        Dim tblname As String = ""
        Dim tblnameTo As String = ""
        Dim tblnamename As String = ""
        ' Loads the family from loadedFamId first and the family from S_StrFamId second. The
        ' second load leaves m_StrFamId and the parent names set to S_StrFamId's family, which the
        ' later query and the father and mother labels then use.
        m_StrFamId = loadedFamId
        loadFamilyInfo()
        lbl1Fam.Text = m_StrAbaName & " " & m_strLang & m_StrImaName & " " & m_StrFamName
        m_StrFamId = S_StrFamId
        loadFamilyInfo()
        lbl2Fam.Text = m_StrAbaName & " " & m_strLang & m_StrImaName & " " & m_StrFamName
        If FamUserNumEdit > 22 Then
            GetLinkedUserId()
        End If
        Dim PapaName As String = ""
        If aLang = "Heb" Then
            lblRemoveLinkedFam.Text = "האם לקשר בין"
            If FamUserNumEdit < 21 Then
                If FamUserMinEditTmp = 1 Then
                    tblname = "הילד"
                End If
                If FamUserMinEditTmp = 0 Then
                    tblname = "הילדה"
                End If
            Else
                If FamUserMinEditTmp = 1 Then
                    tblname = "האבא"
                End If
                If FamUserMinEditTmp = 0 Then
                    tblname = "האמא"
                End If
            End If
            ' With no name, the user number is used instead. For example, an unnamed son in slot 3
            ' shows as the word for son followed by "ה - 3".
            If Not FamUserNameEdit = "" Then
                tblnamename = tblname & " " & FamUserNameEdit
            Else
                tblnamename = tblname & " ה - " & FamUserNumEdit
            End If
            lbl1famUp.Text = "במשפחת"
            ' Slots 21 and 22 take the child text from arrTxtName at iCheck. If iCheck is 0,
            ' lbl2userUp keeps its earlier text.
            If FamUserNumEdit < 21 Or FamUserNumEdit > 22 Then
                If FamUserMinEditTmp = 1 Then
                    lbl2userUp.Text = "לאבא " & m_StrAbaName
                    PapaName = m_StrAbaName
                Else
                    lbl2userUp.Text = "לאמא " & m_StrImaName
                    PapaName = m_StrImaName
                End If
            Else
                If Not iCheck = 0 Then
                    Dim nameTmp As String = arrTxtName(iCheck).Text
                    If arrTxtName(iCheck).Text = "" Then
                        ' The integer iCheck is turned into a string here, so an empty name box
                        ' shows the child's number instead.
                        tblname = iCheck
                        If FamUserMinEditTmp = 1 Then
                            lbl2userUp.Text = "לילד ה - " & tblname
                        Else
                            lbl2userUp.Text = "לילדה ה - " & tblname
                        End If
                    Else
                        tblname = arrTxtName(iCheck).Text
                        If FamUserMinEditTmp = 1 Then
                            lbl2userUp.Text = "לילד " & tblname
                        Else
                            lbl2userUp.Text = "לילדה " & tblname
                        End If
                    End If
                End If

            End If

            lbl2famUp.Text = "במשפחת"
            ' The hint about the name coming from the parent name appears only when the edited
            ' name differs from the PapaName set above.
            If Not FamUserNameEdit = PapaName Then
                LblParentNameIs.Text = "השם הפרטי שנקבע לפי שם ההורה " & PapaName
                LblParentNameIsChange.Text = "לשינוי יש לשנות קודם את שם ההורה בשינוי פרטי משפחה"
            End If
        End If
        If aLang = "Eng" Then
            lblRemoveLinkedFam.Text = "Create a Link Between"
            If FamUserNumEdit < 21 Then
                If FamUserMinEditTmp = 1 Then
                    tblname = "Son"
                End If
                If FamUserMinEditTmp = 0 Then
                    tblname = "Daughter"
                End If
            Else
                If FamUserMinEditTmp = 1 Then
                    tblname = "The Father"
                End If
                If FamUserMinEditTmp = 0 Then
                    tblname = "The Mother"
                End If
            End If
            If Not FamUserNameEdit = "" Then
                tblnamename = tblname & " " & FamUserNameEdit
            Else
                tblnamename = tblname & " The " & FamUserNumEdit
            End If
            lbl1famUp.Text = "In Family"
            If FamUserNumEdit < 21 Or FamUserNumEdit > 22 Then
                If FamUserMinEditTmp = 1 Then
                    lbl2userUp.Text = "To Father " & m_StrAbaName
                Else
                    lbl2userUp.Text = "To Mother " & m_StrImaName
                End If
            ElseIf Not iCheck = 0 Then
                If arrTxtName(iCheck).Text = "" Then
                    tblname = iCheck
                    lbl2userUp.Text = "To Child Number - " & tblname
                Else
                    tblname = arrTxtName(iCheck).Text
                    lbl2userUp.Text = "To Child " & tblname
                End If
            End If

            lbl2famUp.Text = "In Family"
            If Not FamUserNameEdit = PapaName Then
                LblParentNameIs.Text = "Fisrt Name Choosed by Parent Name " & PapaName
                LblParentNameIsChange.Text = "To change this Goto the Family and Edit the Information"
            End If
        End If

        lbl1userUp.Text = tblnamename
        ' Puts the panel at a fixed point under the top area and hides the child grid and the
        ' other option panels, so only this dialog is visible.
        PnlRemoveLink.Location = New System.Drawing.Point(0, 62)
        PnlRemoveLink.Visible = True
        TlpChild.Visible = False
        TlpChild.Dock = DockStyle.None
        PnlEditOptions.Visible = False
        PnlNewOrExistFamily.Visible = False

        ' The No button is relabelled as the Link action and the Yes button as Cancel. Each icon
        ' is loaded only when findIfIconExist reports that the file exists.
        findIfIconExistStr = FBIconPath & "\FB_AddLink.png"
        Call findIfIconExist()
        If findIfIconExistBoolean = True Then
            BtnRemoveLinkedFamNO.BackgroundImage = Image.FromFile(findIfIconExistStr)
        End If
        If aLang = "Heb" Then
            BtnRemoveLinkedFamNO.Text = "קשר"
        End If
        If aLang = "Eng" Then
            BtnRemoveLinkedFamNO.Text = "Link"
        End If
        findIfIconExistStr = FBIconPath & "\FB_Cancel.png"
        Call findIfIconExist()
        If findIfIconExistBoolean = True Then
            BtnRemoveLinkedFamYes.BackgroundImage = Image.FromFile(findIfIconExistStr)
        End If
        If aLang = "Heb" Then
            BtnRemoveLinkedFamYes.Text = "בטל"
        End If
        If aLang = "Eng" Then
            BtnRemoveLinkedFamYes.Text = "Cancel"
        End If
    End Sub
    ''' <summary>
    ''' Maps user numbers 23 and 24 back to parent slots 21 and 22. It then reads column 2 of the
    ''' first matching tbl_child_fam row of the current family into GarosLinkedUserId. Any other
    ''' number leaves theoldId at 0, and at least one matching row is expected.
    ''' </summary>
    Private Sub GetLinkedUserId()
        Dim theoldId As Integer
        If FamUserNumEdit = 23 Then
            theoldId = 21
        End If
        If FamUserNumEdit = 24 Then
            theoldId = 22
        End If
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam where famid = ? and  cnumber = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("famid", m_StrFamId)
        da.SelectCommand.Parameters.AddWithValue("cnumber", theoldId)
        da.Fill(ds, "childfamily")
        GarosLinkedUserId = ds.Tables("childfamily").Rows(0).Item(2)
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    ''' <summary>
    ''' Swaps two child numbers in column 3 of every tbl_child_fam row of the family. For example,
    ''' with newUser "3" and oldUser "5", a row holding 3 becomes 5 and a row holding 5 becomes 3.
    ''' The ElseIf keeps a row changed in this pass from being compared again.
    ''' </summary>
    Private Sub ChangeChildOrderSave()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam where famid = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("famid", m_StrFamId)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count
        Dim i As Integer
        For i = 0 To MaxRows - 1
            If ds.Tables("childfamily").Rows(i).Item(3).ToString = newUser Then
                ds.Tables("childfamily").Rows(i).Item(3) = oldUser
            ElseIf ds.Tables("childfamily").Rows(i).Item(3).ToString = oldUser Then
                ds.Tables("childfamily").Rows(i).Item(3) = newUser
            End If
        Next
        ' The command builder creates the UPDATE command from the SELECT, so the adapter can write
        ' the changed rows back.
        Dim cb As New OleDbCommandBuilder(da)
        da.Update(ds, "childfamily")
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    ''' <summary>
    ''' Writes the edited first name, column 13 and birth date into the single tbl_user row for
    ''' u_StrUserId.
    ''' </summary>
    Private Sub updateChangedUserInfo()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        sql = "SELECT * FROM tbl_user where userid = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("userid", u_StrUserId)
        da.Fill(ds, "users")
        Dim i As Integer = 0
        ds.Tables("users").Rows(i).Item(1) = u_StrFName
        ds.Tables("users").Rows(i).Item(13) = u_StrMin
        ds.Tables("users").Rows(i).Item(8) = u_StrBurnD
        ' Column 22 is changed only when it holds 1 or 4 characters. A 1-character value is
        ' replaced outright. A 4-character value keeps its last three characters, so "0123" with
        ' u_StrDSizeS "5" becomes "5123". Any other length is left as it is.
        If Len(ds.Tables("users").Rows(i).Item(22)) = 1 Then
            ds.Tables("users").Rows(i).Item(22) = u_StrDSizeS
        End If
        If Len(ds.Tables("users").Rows(i).Item(22)) = 4 Then
            ds.Tables("users").Rows(i).Item(22) = u_StrDSizeS & Mid(ds.Tables("users").Rows(i).Item(22), 2, 3)
        End If


        Dim cb As New OleDbCommandBuilder(da)
        da.Update(ds, "users")
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    ''' <summary>
    ''' Grows or shrinks the number of child slots to the value chosen in ListBox1. Each new slot
    ''' gets a blank user with the placeholder date "11/11/1111" and a family link with its slot
    ''' number. Equal counts go to the Else branch, where both loops are empty.
    ''' </summary>
    Private Sub ChangeChildNum()
        Dim i As Integer
        If m_StrChildNum < ListBox1.Text Then
            For i = m_StrChildNum + 1 To CInt(ListBox1.Text)
                u_StrFName = ""
                u_StrBurnD = "11/11/1111"
                u_StrMin = 2
                u_StrAbaName = txtFatherName.Text
                u_StrImaName = txtMotherName.Text
                u_StrBfamName = txtFamilyName.Text
                u_StrOfamName = ""
                u_StrDSize = "0"
                ' SaveUsersAddNewFamilyInfo must run before the f_ fields are set, because
                ' f_StrUserId is taken from the u_StrUserId it produces.
                SaveUsersAddNewFamilyInfo()

                f_StrFamId = m_StrFamId
                f_StrUserId = u_StrUserId
                f_StrUserNum = i
                f_strLoadUserFamid = "0"
                SaveFamilyUsersId()

            Next
            m_StrChildNum = ListBox1.Text
            UpdateFamilyInfo()

        Else
            ' Every slot to be removed is checked before any is deleted. If one is linked to its
            ' own family, DoStatus is set to "DelChildLink" and nothing is removed. For example,
            ' going from 5 to 3 checks slots 4 and 5.
            For i = ListBox1.Text + 1 To m_StrChildNum
                If m_StrUsersLoadFamId(i) > 0 Then
                    DoStatus = "DelChildLink"
                    Exit Sub
                End If
            Next
            For i = ListBox1.Text + 1 To m_StrChildNum
                m_StrKidNum = i
                DeleteFamilyUsersByFamAndNum()
                ' The user row is deleted only when MaxRows is nonzero after the family-link
                ' deletion.
                If MaxRows <> 0 Then DeleteUsers()
            Next
            m_StrChildNum = ListBox1.Text
            UpdateFamilyInfo()
        End If

    End Sub

    ''' <summary>
    ''' Updates the family's status fields during an edit. Later checks override earlier ones, so if
    ''' both the second-marriage box and the divorce button are checked, the result is "1".
    ''' </summary>
    Private Sub specialOptionEdit()
        m_strParentDivorce = "0"
        If ChkSecoundMerried.Checked = True Then
            m_strParentDivorce = "9"
        End If
        If rbtDivorse.Checked = True Then
            m_strParentDivorce = "1"
        End If
        If rbtWidow.Checked = True Then
            m_strParentDivorce = "2"
        End If

        m_strParentDivorceDate = txtDivorseDate.Text
        ' A masked date box that was left empty reads "  /  /". The year is taken from characters
        ' 7 to 10 of a dd/mm/yyyy value. For example, a divorce date of 2010 and a wedding date of
        ' "01/02/1990" give 20.
        If Not m_strParentDivorceDate = "" And Not txtWedDate.Text = "  /  /" Then
            m_StrVar2 = m_strParentDivorceDate - Mid(txtWedDate.Text, 7, 4)
        End If

        ' Only the values 0 and -1 are toggled, so any other value already stored in m_StrAbaGaros
        ' or m_StrImaGrosa is kept.
        If chkFather.Checked = True And m_StrAbaGaros = 0 Then
            m_StrAbaGaros = -1
        End If
        If chkFather.Checked = False And m_StrAbaGaros = -1 Then
            m_StrAbaGaros = 0
        End If
        If chkMother.Checked = True And m_StrImaGrosa = 0 Then
            m_StrImaGrosa = -1
        End If
        If chkMother.Checked = False And m_StrImaGrosa = -1 Then
            m_StrImaGrosa = 0
        End If

        ' When a family that had only a mother loses that setting, a father user is created in
        ' slot 21 from the father text boxes. The mother-only case below does the same for a
        ' mother in slot 22. Because these are ElseIf branches, the single-parent boxes are not
        ' re-read in the same call.
        If m_StrParentOneSet = "Mother" And chkOneMother.Checked = False Then
            u_StrFName = txtFatherName.Text
            If txtFatherDate.Text <> "  /  /" Then
                u_StrBurnD = txtFatherDate.Text
            Else
                u_StrBurnD = "11/11/1111"
            End If
            u_StrMin = 1
            u_StrAbaName = ""
            u_StrImaName = ""
            u_StrBfamName = ""
            u_StrOfamName = ""
            SaveUsersAddNewFamilyInfo()
            f_StrFamId = m_StrFamId
            f_StrUserId = u_StrUserId
            f_StrUserNum = 21
            f_strLoadUserFamid = 0
            SaveFamilyUsersId()
            m_StrParentOneSet = "Non"
            m_StrAbaName = txtFatherName.Text
            UpdateFamilyInfo()
        ElseIf m_StrParentOneSet = "Father" And chkOneFather.Checked = False Then
            u_StrFName = txtMotherName.Text
            If txtMotherDate.Text <> "  /  /" Then
                u_StrBurnD = txtMotherDate.Text
            Else
                u_StrBurnD = "11/11/1111"
            End If
            u_StrMin = 0
            u_StrAbaName = ""
            u_StrImaName = ""
            u_StrBfamName = ""
            u_StrOfamName = txtFamilyName.Text
            SaveUsersAddNewFamilyInfo()
            f_StrFamId = m_StrFamId
            f_StrUserId = u_StrUserId
            f_StrUserNum = 22
            f_strLoadUserFamid = 0
            SaveFamilyUsersId()
            m_StrParentOneSet = "Non"
            m_StrImaName = txtMotherName.Text
            UpdateFamilyInfo()
        Else
            ' Checking a single-parent box clears the other parent's name and date and deletes
            ' that parent from slot 22 or 21. If both boxes are checked, both slots are deleted
            ' and the final setting is "Mother".
            m_StrParentOneSet = "Non"
            If chkOneFather.Checked = True Then
                m_StrParentOneSet = "Father"
                m_StrImaName = ""
                m_StrImaDate = "11/11/1111"
                m_StrKidNum = 22
                DeleteFamilyUsersByFamAndNum()
                If MaxRows <> 0 Then DeleteUsers()
            End If
            If chkOneMother.Checked = True Then
                m_StrParentOneSet = "Mother"
                m_StrAbaName = ""
                m_StrAbaDate = "11/11/1111"
                m_StrKidNum = 21
                DeleteFamilyUsersByFamAndNum()
                If MaxRows <> 0 Then DeleteUsers()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sets the status fields when saving. Unlike specialOptionEdit, it does not reset
    ''' m_strParentDivorce first, so if nothing is checked the earlier value stays. The flags for
    ''' the father and mother are set directly from their checkboxes.
    ''' </summary>
    Private Sub specialOptionSave()
        If ChkSecoundMerried.Checked = True Then
            m_strParentDivorce = "9"
        End If
        If rbtDivorse.Checked = True Then
            m_strParentDivorce = "1"
        End If
        If rbtWidow.Checked = True Then
            m_strParentDivorce = "2"
        End If
        m_strParentDivorceDate = txtDivorseDate.Text
        m_StrVar2 = 0
        If Not m_strParentDivorceDate = "" And Not txtWedDate.Text = "  /  /" Then
            m_StrVar2 = m_strParentDivorceDate - Mid(txtWedDate.Text, 7, 4)
        End If

        If chkFather.Checked = True Then
            m_StrAbaGaros = -1
        Else
            m_StrAbaGaros = 0
        End If
        If chkMother.Checked = True Then
            m_StrImaGrosa = -1
        Else
            m_StrImaGrosa = 0
        End If
        ' The flags may still hold the family shown before this form opened.
        ShowGarosChild = ChkShowGarosChilds.Checked
        ShowGrosaChild = ChkShowGrosaChilds.Checked
        ' The text boxes of the missing parent are only cleared here, and the date gets the
        ' placeholder "11/11/1111". No parent user is deleted.
        If chkOneFather.Checked = True Then
            m_StrParentOneSet = "Father"
            txtMotherName.Text = ""
            txtMotherDate.Text = "11/11/1111"
        End If
        If chkOneMother.Checked = True Then
            m_StrParentOneSet = "Mother"
            txtFatherName.Text = ""
            txtFatherDate.Text = "11/11/1111"
        End If
    End Sub
End Class
