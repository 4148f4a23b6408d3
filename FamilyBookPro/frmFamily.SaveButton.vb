' Handles the family form's save button. It first rejects input already flagged as invalid, then
' picks a path from the form's mode fields FormFocusFrmFamily and FormFocusFamily: saving child
' order, child count, per-child details, special options, or the family and parent records. Most
' error paths set lblError in the chosen language, enable TmrMessage, reset snia and leave early.
' Two-click confirmations keep their state in msgStr between presses. UpdateGarosOrderFam swaps
' order values among the father's families in tbl_child_fam and tbl_fam, using the shared con, ds,
' da and sql.
Imports OleDb
Partial Public Class frmFamily
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The validations run first, so no branch below sees a yellow-flagged date box or a child
    ''' count above 20. The form is closed only by CloseAndRefresh at the end, which every early
    ''' exit skips, so the user can correct the input and press again.
    ''' </summary>
    Private Sub BtnSaveOrEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSaveOrEdit.Click

        ' Yellow background is the invalid-date marker here; it is not set in this method, so the
        ' check relies on it already being current.
        If txtFatherDate.BackColor = Color.Yellow Or txtMotherDate.BackColor = Color.Yellow Or txtWedDate.BackColor = Color.Yellow Then
            If aLang = "Heb" Then
                lblError.Text = "תאריך לא נכון"
            End If
            If aLang = "Eng" Then
                lblError.Text = "Date us Incorrect"
            End If
            TmrMessage.Enabled = True

            snia = 0
            Exit Sub
        End If
        ' ListBox1.Text holds the chosen child count as text and is compared with numbers through
        ' implicit conversion: "21" blocks the save, while "20" passes.
        If ListBox1.Text > 20 Then
            If aLang = "Heb" Then
                lblError.Text = "לא ניתן להקים משפחה מעל 20 ילדים"
            End If
            If aLang = "Eng" Then
                lblError.Text = "Family Child Number is Limit to 20 Children"
            End If
            TmrMessage.Enabled = True
            snia = 0

            Exit Sub
        End If

        ' ChangeChildNum is split in two. A count not larger than m_StrChildNum needs a confirming
        ' second click. A larger count goes to the Else branch, which calls ChangeChildNum and
        ' then continues into the family save path. Example: with 5 stored, choosing 3 asks for
        ' confirmation, while choosing 7 saves directly.
        If FormFocusFrmFamily = "ChangeChildOrder" Then
            ChangeChildOrderSave()
        ElseIf FormFocusFrmFamily = "ChangeChildNum" AndAlso Not (ListBox1.Text > m_StrChildNum) Then

            ' On the first click msgStr is empty, so the warning is shown, the title and bottom
            ' label become a deletion warning, and msgStr is set to "ChangeChildNumAware". The
            ' next click finds msgStr non-empty and carries out the change.
            If msgStr = "" Then
                If aLang = "Heb" Then
                    lblError.Text = "הפחתה במס' הילדים תמחק אותם לצמיתות. לחץ לעדכון או בטל"
                End If
                If aLang = "Eng" Then
                    lblError.Text = "Reduce Child Num will Delete them Permanently. Click Update or Cancel"
                End If
                TmrMessage.Enabled = True

                snia = 0
                If aLang = "Heb" Then
                    Me.Text = "שינוי מספר הילדים - " + ShowLoaderString
                    LblDown.Text = "הפחתה במספר הילדים תמחוק אותם לצמיתות"
                End If
                If aLang = "Eng" Then
                    Me.Text = "Change Child Number - " + ShowLoaderString
                    LblDown.Text = "Reduce of Child Num will Delete them Permanently"
                End If
                LblDown.BackColor = Color.Red
                msgStr = "ChangeChildNumAware"

                Exit Sub
            End If

            ChangeChildNum()
            ' ChangeChildNum reports back through DoStatus. The value "DelChildLink" stops the
            ' save with the message that linked children must be unlinked first.
            If DoStatus = "DelChildLink" Then
                If aLang = "Heb" Then
                    lblError.Text = "לא ניתן למחוק ילדים מקושרים. יש תחילה להסיר הקישור"
                End If
                If aLang = "Eng" Then
                    lblError.Text = "You cant Delete Linked Children. First remove Link"
                End If
                TmrMessage.Enabled = True

                snia = 0
                Exit Sub
            End If

        Else
            If FormFocusFrmFamily = "ChangeChildNum" Then
                ChangeChildNum()
            End If

            If FormFocusFrmFamily = "EditChildInf" Then

                ' Every child slot from 1 to the chosen count is written by updateChangedUserInfo.
                ' It takes its input from the shared u_ fields rather than arguments, so all of
                ' them must be set before the call.
                For i As Integer = 1 To ListBox1.Text
                    u_StrUserId = m_StrUsersId(i)
                    u_StrFName = arrTxtName(i).Text
                    ' CheckDatesWith00 reads the two CheckDatesWith00DateOn fields. It reports
                    ' through CheckDatesWith00DateNeedUpdate and DateCultureStrDate.
                    CheckDatesWith00DateOnStr = m_StrUsersDate(i)
                    CheckDatesWith00DateOnTxt = arrTxtDate(i).Text
                    CheckDatesWith00()
                    If CheckDatesWith00DateNeedUpdate = True Then
                        u_StrDSizeS = u_StrDSizeS
                        u_StrBurnD = DateCultureStrDate
                        lblChildDateSyntaxOk(i) = True

                    Else
                        ' When no update is reported, the child's date is written as the fixed
                        ' "11/11/1111" with size 0.
                        u_StrDSizeS = 0
                        u_StrBurnD = "11/11/1111"
                        lblChildDateSyntaxOk(i) = True
                    End If
                    ' Gender code is "1" when arrOptBen is checked, "0" when arrOptBat is checked,
                    ' and "2" otherwise. Bat is tested last, so it would win if both were checked.
                    u_StrMin = "2"
                    If arrOptBen(i).Checked = True Then
                        u_StrMin = "1"
                    End If
                    If arrOptBat(i).Checked = True Then
                        u_StrMin = "0"
                    End If
                    updateChangedUserInfo()
                Next

            ElseIf FormFocusFrmFamily = "SpecialOptions" Then
                specialOptionEdit()
                UpdateFamilyInfo()
                ' Each combo is compared with its stored order number, so the reordering routines
                ' run only when a new position was picked.
                If CmbGarosFamilyShowOrder.Text <> GarosFamOrderNum Then
                    UpdateGarosOrderFam()
                End If
                If CmbGrosaFamilyShowOrder.Text <> GrosaFamOrderNum Then
                    UpdateGrosaOrderFam()
                End If
            Else
                ' This is the default branch for the family itself. The stored wedding date and
                ' its size are replaced only when CheckDatesWith00 reports a change.
                CheckDatesWith00DateOnStr = m_StrWedDate
                CheckDatesWith00DateOnTxt = txtWedDate.Text
                CheckDatesWith00()
                If CheckDatesWith00DateNeedUpdate = True Then

                    m_StrDSize = u_StrDSizeS
                    m_StrWedDate = DateCultureStrDate
                    lblWedDateSyntaxOk = True
                End If

                If IsDate(txtWedDate.Text) = False And txtWedDate.MaskFull = True And m_StrDSize = "9" Then
                    If aLang = "Heb" Then
                        lblError.Text = "תאריך הנישואים לא נכון"
                    End If
                    If aLang = "Eng" Then
                        lblError.Text = "Wed Date Is Incorrect"
                    End If
                    TmrMessage.Enabled = True

                    snia = 0
                End If

                ' FamUserNumEdit of 21 or 22 means a parent slot is being edited. These are the
                ' same slots used below: m_StrUsersId(21) goes with txtFatherName and
                ' m_StrUsersId(22) with txtMotherName.
                If FamUserNumEdit > 20 And FamUserNumEdit < 23 Then


                    If FamUserNameEdit = txtFatherName.Text Or FamUserNameEdit = txtMotherName.Text Then
                        If aLang = "Heb" Then
                            lblError.Text = "לא אפשרי ששם ההורה יהיה כשם הילד"
                        End If
                        If aLang = "Eng" Then
                            lblError.Text = "Parent Name as Child Name is not Allowed"
                        End If
                        TmrMessage.Enabled = True

                        snia = 0
                        Exit Sub
                    End If

                    ' Each child name is compared with both parent names; an empty parent name
                    ' never counts as a match. On a clash the matching parent box turns yellow and
                    ' the other turns white, so the user sees which name to change.
                    For i As Integer = 1 To ListBox1.Text
                        If (arrTxtName(i).Text = txtFatherName.Text And txtFatherName.Text <> "") Or (arrTxtName(i).Text = txtMotherName.Text And txtMotherName.Text <> "") Then

                            If arrTxtName(i).Text = txtFatherName.Text Then

                                txtFatherName.BackColor = Color.Yellow
                            Else
                                txtFatherName.BackColor = Color.White
                            End If
                            If arrTxtName(i).Text = txtMotherName.Text Then

                                txtMotherName.BackColor = Color.Yellow
                            Else
                                txtMotherName.BackColor = Color.White
                            End If
                            If aLang = "Heb" Then
                                lblError.Text = "לא אפשרי ששם ההורה יהיה כשם הילד"
                            End If
                            If aLang = "Eng" Then
                                lblError.Text = "Parent Name as Child Name is not Allowed"
                            End If
                            TmrMessage.Enabled = True

                            snia = 0
                            Exit Sub

                        End If

                    Next

                    ' When msgStr is "CheckLinkedChild", the user must say which child is linked.
                    ' With more than one child, every child checkbox is highlighted. With zero
                    ' children, the count list is highlighted instead. With exactly one child,
                    ' nothing is asked and the save continues.
                    If msgStr = "CheckLinkedChild" Then

                        TmrMessage.Enabled = True

                        snia = 0

                        If ListBox1.Text > 1 Then
                            If aLang = "Heb" Then
                                lblError.Text = "ציין איזה ילד מקושר"
                            End If
                            If aLang = "Eng" Then
                                lblError.Text = "Check which Child is Linked"
                            End If
                            ShowChildPanel()
                            For r As Integer = 1 To ListBox1.Text
                                arrChk1(r).BackColor = Color.Yellow
                            Next

                            Exit Sub
                        ElseIf ListBox1.Text = 0 Then
                            If aLang = "Heb" Then
                                lblError.Text = "ציין את מספר הילדים המשפחה"
                            End If
                            If aLang = "Eng" Then
                                lblError.Text = "Set Family Child Number"
                            End If
                            ListBox1.BackColor = Color.Yellow

                            Exit Sub
                        End If
                    End If
                End If

                ' A press made after the "already exists" warning switches msgStr to the
                ' acknowledged value before the existence check runs again.
                If msgStr = "FamilyAlreadyExist" Then
                    msgStr = "FamilyAlreadyExistIKnow"
                End If

                If FormFocusFamily = "EditFamily" Or FormFocusFrmFamily = "EditFamInfo" Then
                    LoadOrRefresh = "Refresh"
                    ' The family name and the parent name selected by m_StrParentOneSet are
                    ' required. If either is empty, the method leaves without showing a message.
                    If (txtFatherName.Text = "" And m_StrParentOneSet = "Father") Or (txtMotherName.Text = "" And m_StrParentOneSet = "Mother") Or (txtFamilyName.Text = "") Then
                        Exit Sub
                    End If
                    CheckIfFamilyNameExistInEdit()
                    If msgStr = "FamilyAlreadyExist" Then
                        lblError.BackColor = Color.Yellow
                        If aLang = "Heb" Then
                            lblError.Text = "יש כבר משפחה כזו. לחץ עדכן או בית לביטול "
                        End If
                        If aLang = "Eng" Then
                            lblError.Text = "Family alreasy Exist. Press Update or Home to Cancel"
                        End If


                        Exit Sub
                    End If
                    ' den records that any name changed, which later rewrites the parents' names
                    ' stored on each child. tiger records a family-name change, which forces both
                    ' parent records to be rewritten even when their first names are unchanged.
                    Dim den As Boolean, tiger As Boolean
                    If txtFatherName.Text <> m_StrAbaName Or txtMotherName.Text <> m_StrImaName Or txtFamilyName.Text <> m_StrFamName Then
                        den = True
                    End If



                    If txtFamilyName.Text <> m_StrFamName Then
                        m_StrFamName = txtFamilyName.Text
                        tiger = True
                    End If

                    ' updateParentsName reads m_strUserName and u_StrUserId, so both are set just
                    ' before each of its calls.
                    If txtFatherName.Text <> m_StrAbaName Or tiger = True Then

                        m_StrAbaName = txtFatherName.Text
                        m_strUserName = txtFatherName.Text
                        u_StrUserId = m_StrUsersId(21)
                        updateParentsName()
                    End If
                    If txtMotherName.Text <> m_StrImaName Or txtOldFamilyName.Text <> m_StrImaFamName Or tiger = True Then

                        m_StrImaName = txtMotherName.Text
                        m_strUserName = txtMotherName.Text
                        m_StrImaFamName = txtOldFamilyName.Text
                        u_StrUserId = m_StrUsersId(22)
                        updateParentsName()
                    End If



                    ' Each parent date is checked against its own stored value. It is written to
                    ' its own slot id only when a change is reported.
                    CheckDatesWith00DateOnStr = m_StrAbaDate
                    CheckDatesWith00DateOnTxt = txtFatherDate.Text
                    CheckDatesWith00()
                    If CheckDatesWith00DateNeedUpdate = True Then
                        u_StrUserId = m_StrUsersId(21)
                        lblFatherDateSyntaxOk = True
                        updateParentsDate()
                    End If

                    CheckDatesWith00DateOnStr = m_StrImaDate
                    CheckDatesWith00DateOnTxt = txtMotherDate.Text
                    CheckDatesWith00()
                    If CheckDatesWith00DateNeedUpdate = True Then
                        u_StrUserId = m_StrUsersId(22)
                        lblMotherDateSyntaxOk = True
                        updateParentsDate()
                    End If

                    GetFamilyInfo()


                    If den = True Then
                        For c = 1 To m_StrChildNum
                            u_StrUserId = m_StrUsersId(c)
                            ' Children with m_StrUsersLoadFamId above 0 and gender code 0 go
                            ' through updateUserParentsNameIma. All other children go through
                            ' updateUserParentsName.
                            If m_StrUsersLoadFamId(c) > 0 And m_StrUsersMin(c) = 0 Then

                                updateUserParentsNameIma()
                            Else

                                updateUserParentsName()
                            End If
                        Next
                    End If
                    ' An empty Hebrew wedding date is stored as "000000000". Otherwise
                    ' HebrewDateToNumber converts StrHebrewDateString and leaves the result in
                    ' FullHeberewDateNumber.
                    If txtHebWedDate.Text <> "" Then
                        StrHebrewDateString = txtHebWedDate.Text
                        HebrewDateToNumber()
                        m_StrWedDateHebNum = FullHeberewDateNumber
                    Else
                        m_StrWedDateHebNum = "000000000"
                    End If

                    m_StrFamId = loadedFamId


                    UpdateFamilyInfo()


                End If

                ' In the add modes, the saves run in this order: options, family, children,
                ' parents. Only AddFamily calls GetFamilyInfo before saving. Afterwards
                ' loadedFamId takes the m_StrFamId that the saves leave behind.
                If FormFocusFamily = "AddFamily" Or FormFocusFamily = "AddFirstFamily" Or FormFocusFamily = "AddOnlyFamily" Then
                    LoadOrRefresh = "Load"
                    If (txtFatherName.Text = "" And m_StrParentOneSet = "Father") Or (txtMotherName.Text = "" And m_StrParentOneSet = "Mother") Or (txtFamilyName.Text = "") Then
                        Exit Sub
                    End If
                    CheckIfFamilyNameExistInAdd()
                    If msgStr = "FamilyAlreadyExist" Then
                        lblError.BackColor = Color.Yellow
                        If aLang = "Heb" Then
                            lblError.Text = "יש כבר משפחה כזו. לחץ שמור או בית לביטול "
                        End If
                        If aLang = "Eng" Then
                            lblError.Text = "Family alreasy Exist. Press Save or Home to Cancel"
                        End If


                        Exit Sub
                    End If

                    If FormFocusFamily = "AddFamily" Then
                        GetFamilyInfo()
                    End If


                    specialOptionSave()
                    SaveTheFamilyInfo()
                    SaveTheChildInfo()
                    SaveTheParentsInfo()
                    LoadOrRefresh = "New"
                    loadedFamId = m_StrFamId
                ElseIf FormFocusFamily = "LinkFamily" Then
                    LoadOrRefresh = "Refresh"
                    GetFamilyUsersId()
                    getFamilyUsersDetails()
                    ShowFamilyInfo()

                    If FamUserNumEdit > 20 Then
                        If iCheck > 0 Then
                            u_StrUserId = FamUserIdEdit
                            DelUserLinked()
                            m_StrChildNum = iCheck
                            GetUserIdAfterDelLinkedUser()
                            SetUserIdAfterDelLinkedUser()
                            f_StrFamId = loadedFamId
                            SetUserIdAfterDelLinkedUser2()
                        Else
                            BtnShowChild_Click_2(sender, e)
                            Exit Sub
                        End If
                    End If

                End If
            End If
        End If
        ' All completed paths end here: loadedFamId is kept in step with m_StrFamId, the monthly
        ' events are refreshed, and the form is closed.
        loadedFamId = m_StrFamId
        CheckEventsByMonth()

        CloseAndRefresh()

    End Sub

    ''' <summary>
    ''' Swaps two order values among the families of the father's user id, m_StrUsersId(21). One
    ''' value is the stored GarosFamOrderNum and the other is the one picked in
    ''' CmbGarosFamilyShowOrder; family ids for each value come from g_StrFamIdsAba. Each step
    ''' refills ds, edits rows in memory and writes them back through a command builder.
    ''' </summary>
    Private Sub UpdateGarosOrderFam()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ' ds is shared by every query here, so it is cleared before each Fill to keep rows from an
        ' earlier query out of the table.
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam where userid = ? and  cnumber < " & 21

        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@userid", m_StrUsersId(21))

        da.Fill(ds, "childfamily")

        Dim abaIndex As Integer
        Dim ru As Integer, i As Integer
LetKnowtheAbaChildNum:
        ' This runs once and does not loop, because ru and i are both 0, so only the first row is
        ' examined. Its column 1 is kept in abaIndex and its column 4 is set to the family id for
        ' the picked position. If there are no rows, abaIndex stays 0.
        If ds.Tables("childfamily").Rows.Count > ru AndAlso ds.Tables("childfamily").Rows(ru)(3) < 21 Then

            abaIndex = ds.Tables("childfamily").Rows(i)(1)
            ds.Tables("childfamily").Rows(i)(4) = g_StrFamIdsAba(CmbGarosFamilyShowOrder.Text)
        End If

        ' The command builder derives update commands from the select, which lets da.Update write
        ' the changed rows back.
        Dim cb As New OleDbCommandBuilder(da)
        da.Update(ds, "childfamily")

        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam where userid = ? and  cnumber = " & 21
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@userid", m_StrUsersId(21))

        da.Fill(ds, "childfamily")
        Dim dasiv As Integer = ds.Tables("childfamily").Rows.Count

        ' Rows holding the picked value in column 9 get GarosFamOrderNum there and abaIndex in
        ' column 4. Rows holding the old value get the picked value and its g_StrFamIdsAba id.
        ' Example: with "3" picked and "1" stored, a row at 3 becomes 1 and a row at 1 becomes 3.
        ' Update runs on every pass.
        For j = 0 To dasiv - 1

            If CmbGarosFamilyShowOrder.Text = ds.Tables("childfamily").Rows(j)(9) Then
                ds.Tables("childfamily").Rows(j)(9) = GarosFamOrderNum
                ds.Tables("childfamily").Rows(j)(4) = abaIndex
            ElseIf GarosFamOrderNum = ds.Tables("childfamily").Rows(j)(9) Then
                ds.Tables("childfamily").Rows(j)(9) = CmbGarosFamilyShowOrder.Text
                ds.Tables("childfamily").Rows(j)(4) = g_StrFamIdsAba(CmbGarosFamilyShowOrder.Text)
            End If

            Dim chj As New OleDbCommandBuilder(da)
            da.Update(ds, "childfamily")
        Next


        ds.Clear()
        sql = "SELECT * FROM tbl_fam where famid "

        da = New OleDbDataAdapter(sql, con)

        da.Fill(ds, "familys")

        ' In tbl_fam, the family at the old position gets column 9 set to 0. Its id is kept in
        ' abaIndex, replacing the value from the first step.
        For i = 0 To ds.Tables("familys").Rows.Count - 1

            If ds.Tables("familys").Rows(i)(0) = g_StrFamIdsAba(GarosFamOrderNum) Then
                abaIndex = ds.Tables("familys").Rows(i)(0)
                ds.Tables("familys").Rows(i)(9) = 0

            End If

            Dim c As New OleDbCommandBuilder(da)
            da.Update(ds, "familys")
        Next


        ds.Clear()
        sql = "SELECT * FROM tbl_fam where famid "

        da = New OleDbDataAdapter(sql, con)

        da.Fill(ds, "familys")


        ' The family at the picked position then receives that id in column 9.
        For i = 0 To ds.Tables("familys").Rows.Count - 1
            If ds.Tables("familys").Rows(i)(0) = g_StrFamIdsAba(CmbGarosFamilyShowOrder.Text) Then
                ds.Tables("familys").Rows(i)(9) = abaIndex
            End If
            Dim d As New OleDbCommandBuilder(da)
            da.Update(ds, "familys")

        Next


        ' The connection is closed only if open, matching the check made when it was opened.
        If con.State = ConnectionState.Open Then
            con.Close()
        End If


    End Sub


End Class
