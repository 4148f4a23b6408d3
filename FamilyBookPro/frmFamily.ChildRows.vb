' Builds and drives a grid of up to 20 member rows inside TlpChild, and opens, fills, hides and
' leaves it. ChildSetUp creates each row's combo, check box, picture, number label, name box,
' gender radio pair and masked date box once, and wires shared handlers that find their row
' through Tag or Name. ChildSetUpLoad then shows rows 1 to the count held in ListBox1.Text,
' filling them from the m_StrUsers* arrays when stat is "Edit". ShowChildPanel and ChooseChild
' open the grid, the check boxes pick the row that receives the parent's data or hand off to
' SaveLinkedFam, and BtnBack_Click unwinds the FamilyFormFocus stack. The flags ChildSetUpDone and
' ShowChildLoad keep the one-time build and the first load from running twice.
Imports OleDb
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing

Imports System.IO
Imports System.IO.File
Imports System.Management

Partial Public Class frmFamily
    Inherits System.Windows.Forms.Form

#Region "Click Events"
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private Sub EndFrame() ' This i placed in both End Family buttons

        ' Find if families exist 
        FormFocusFamily = "None"
        resetEditUser()
        Dim chkEditName As String
        chkEditName = ""
        ' CheckNumberOfFamilies sets MaxFamilyRows. With zero families the form stays open: it
        ' shows a shutdown icon and message, starts TmrMessage and sets noFamilyClose instead of
        ' closing.
        CheckNumberOfFamilies()
        If MaxFamilyRows = 0 Then
            ' findIfIconExist reads findIfIconExistStr and sets findIfIconExistBoolean, so the
            ' image is loaded only when the file was found.
            findIfIconExistStr = FBIconPath & "\" & "FB_ShutDown.png"
            findIfIconExist()
            If findIfIconExistBoolean Then
                BtnHome.BackgroundImage = System.Drawing.Bitmap.FromFile(findIfIconExistStr)
                BtnHome.BackgroundImageLayout = ImageLayout.Stretch
            End If
            BtnHome.BackColor = Color.Salmon
            BtnHome.Text = ""
            If aLang = "Heb" Then lblError.Text = "טרם הקמת משפחה בתוכנה. התוכנה תיסגר"
            If aLang = "Eng" Then lblError.Text = "No Family Exist. The Applicaion will Close"
            TmrMessage.Enabled = True
            noFamilyClose = True
            Exit Sub
        End If


        ' When families exist, the frmTop timer is re-enabled before this form is closed and
        ' disposed, and frmTop is brought to the front.
        frmTop.TmrActionEnable()
        Me.Close()
        Me.Dispose()
        frmTop.BringToFront()
    End Sub

    Private Sub BtnShowChild_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

#Region "Show Parent Info in EditFamily"
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ShowChildPanel() ' Handling Linked Family in EditFamily Options

        ' Rows exist only for indexes 1 to 20, so a count above 20 leaves the panel unchanged.
        ' ListBox1.Text holds that count as text and is compared as a number.
        If ListBox1.Text > 20 Then Exit Sub ' If more then 20 users go out

        CheckTreeTxtFileds()

        ' If the child grid is already showing and the parents panel is hidden, the panel is
        ' already in place.
        If TlpChild.Visible = True And TlPnlParents.Visible = False Then Exit Sub

        ' Runs the list's click logic directly, with an empty EventArgs, before the grid is shown.
        ListBox1_Click2(ListBox1, New System.EventArgs)

        ' Pushes "PnlAddChild" onto the FamilyFormFocus stack. BtnBack_Click clears this slot and
        ' lowers FormFocusNum again.
        FormFocusNum = FormFocusNum + 1
        FamilyFormFocus(FormFocusNum) = "PnlAddChild"

        ' ShowChildLoad is true after the first build, so the jump skips setup and loading on
        ' later calls. BtnBack_Click resets it after hiding the grid.
        If ShowChildLoad = True Then GoTo a24

        ChildSetUp()
        PnlFocus()
        ChildSetUpLoad()
        PnlFocus()
a24:
        ShowChildLoad = True

        Dim g As Integer
        Dim ParentChildNumber As Integer
        ' If the parent's number is below 21 and above the current count, it becomes the number of
        ' rows. Example: count 3 and FamUserNumEdit 5 gives 5 rows; FamUserNumEdit 2 gives 3.
        If FamUserNumEdit < 21 And FamUserNumEdit > ListBox1.Text Then ' Check if the Parent is part of the family
            ParentChildNumber = FamUserNumEdit
        Else
            ParentChildNumber = ListBox1.Text
        End If


        ' Check boxes are only shown when linking families or checking a linked child.
        If FormFocusFamily = "LinkFamily" Or msgStr = "CheckLinkedChild" Then
            ' With several rows the user picks one by its check box. With a single row, row 1
            ' receives the parent's data straight away.
            If ParentChildNumber > 1 Then
                For g = 1 To ParentChildNumber
                    arrChk1(g).Visible = True
                    arrChk1(g).Dock = DockStyle.Fill
                Next
            Else
                iCheck = 1
                ShowFamAddParentInfo()
                If SetPnl = "Family" Then
                    CheckTreeTxtFileds()
                End If
            End If
        End If

    End Sub

    Private Sub ChildSetUp()

        ' The guard keeps the controls from being created and added to TlpChild a second time,
        ' which would stack a duplicate set in the same cells.
        If ChildSetUpDone = True Then Exit Sub
        ChildSetUpDone = True
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim WR As String
        WR = WReso / 1024

        ' Adds 21 row styles: 6% for the header row 0, 8% for row 1, and 5% for each of rows 2 to
        ' 20.
        TlpChild.RowStyles.Add(New RowStyle(SizeType.Percent, 6))
        TlpChild.RowStyles.Add(New RowStyle(SizeType.Percent, 8))
        Dim x As Integer
        For x = 2 To 20
            TlpChild.RowStyles.Add(New RowStyle(SizeType.Percent, 5))
        Next
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        ' Adjusting labels at first row of TableLayoouPanel
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim n As Integer
        ' Header columns 0 to 6. The first four captions stay blank, and columns 4 to 6 get name,
        ' gender and birth captions in the chosen language. txt is rebuilt on every pass but is
        ' only applied when n matches its column.
        For n = 0 To 6
            arrlblSubject(n) = New Label()
            arrlblSubject(n).Font = New Font("Tahoma", 10, FontStyle.Bold)
            Dim txt As String
            txt = ""
            If n = 0 Then arrlblSubject(n).Text = "" ' "FID"
            If n = 1 Then arrlblSubject(n).Text = "" ' "Link"
            If n = 2 Then arrlblSubject(n).Text = "" ' "Photo"

            If n = 3 Then arrlblSubject(n).Text = "" ' "Rel ID"
            If aLang = "Heb" Then txt = "שם פרטי"
            If aLang = "Eng" Then txt = "FName"
            If n = 4 Then arrlblSubject(n).Text = txt
            If aLang = "Heb" Then txt = "מין"
            If aLang = "Eng" Then txt = "Gender"
            If n = 5 Then arrlblSubject(n).Text = txt
            If aLang = "Heb" Then txt = "ת. לידה"
            If aLang = "Eng" Then txt = "Birth"
            If n = 6 Then arrlblSubject(n).Text = txt

            TlpChild.Controls.Add(arrlblSubject(n), n, 0)

        Next
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        ' Control adjustments for each new user
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim jj As Integer
        ' Each row jj (1 to 20) gets nine controls. Columns: 0 combo, 1 check box, 2 picture, 3
        ' number label, 4 name, 5 gender panel, 6 date. Index 0 of each array is not used for
        ' rows.
        For jj = 1 To 20

            arrLst1(jj) = New ComboBox()
            arrChk1(jj) = New CheckBox()
            arrPic(jj) = New PictureBox
            arrLbl(jj) = New Label()
            arrTxtName(jj) = New TextBox()
            arrOptPnl(jj) = New Panel
            arrOptBen(jj) = New RadioButton()
            arrOptBat(jj) = New RadioButton()
            arrTxtDate(jj) = New MaskedTextBox()
            Dim opt As Integer

            'Setting the ComboBox properties
            With arrLst1(jj)
                .Visible = False
                ' Tag holds the row number, so one shared handler per event can find the row that
                ' raised it.
                .Tag = jj
                .Dock = DockStyle.Fill

                TlpChild.Controls.Add(arrLst1(jj), 0, jj)

            End With


            'Setting the CheckBox properties
            With arrChk1(jj)
                .Visible = False
                .Dock = DockStyle.Fill
                ' Chk is overwritten on each pass, so after the loop it refers to row 20's check
                ' box. TxtDate below works the same way.
                Chk = arrChk1(jj)
                .Tag = jj
                TlpChild.Controls.Add(arrChk1(jj), 1, jj)
            End With

            'Setting the PictureBox properties
            With arrPic(jj)
                .Tag = jj
                .Visible = False
                .SizeMode = PictureBoxSizeMode.StretchImage
                TlpChild.Controls.Add(arrPic(jj), 2, jj)
            End With

            'Setting the Label properties
            With arrLbl(jj)
                .Dock = DockStyle.Fill
                .TextAlign = ContentAlignment.MiddleLeft
                .Visible = False
                TlpChild.Controls.Add(arrLbl(jj), 3, jj)
            End With

            'Setting the Textbox properties
            With arrTxtName(jj)
                .Dock = DockStyle.Fill
                .Visible = False

                TlpChild.Controls.Add(arrTxtName(jj), 4, jj)
            End With

            'Setting the RadioButton male properties
            With arrOptPnl(jj)
                .Dock = DockStyle.Fill
                .Visible = False
                ' The radio button widths are taken from the panel's width at this point, before
                ' the table lays it out. Each button gets a fifth of it, with male docked right
                ' and female docked left.
                opt = .Width()
                TlpChild.Controls.Add(arrOptPnl(jj), 5, jj)
            End With
            With arrOptBen(jj)
                .Dock = DockStyle.Right
                .AutoSize = False
                ' The gender handlers find their row by matching this name, "OptBen" or "OptBat"
                ' followed by the row number.
                .Name = "OptBen" & jj
                .Visible = True
                .Width = opt / 5
                If aLang = "Heb" Then .Text = "זכר"
                If aLang = "Eng" Then .Text = "M"
                arrOptPnl(jj).Controls.Add(arrOptBen(jj))
            End With

            'Setting the RadioButton female properties
            With arrOptBat(jj)
                .Dock = DockStyle.Left

                .AutoSize = False
                .Name = "OptBat" & jj
                .Visible = True
                .Width = opt / 5
                If aLang = "Heb" Then .Text = "נקבה"
                If aLang = "Eng" Then .Text = "F"
                arrOptPnl(jj).Controls.Add(arrOptBat(jj))
            End With

            'Setting the MaskedTextBox properties
            With arrTxtDate(jj)
                .Dock = DockStyle.Fill
                ' With this mask, an empty date box reads "  /  /". Other methods compare against
                ' and assign that exact text.
                .Mask = "00/00/0000"
                TxtDate = arrTxtDate(jj)
                .Tag = jj
                .Visible = False
                TlpChild.Controls.Add(arrTxtDate(jj), 6, jj)
            End With

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            ' Handeling dynamic textboxes
            ' need this handle in order to work with the dynamic objects
            AddHandler arrTxtName(jj).TextChanged, AddressOf HandleDynamicButton_arrTxtName
            ' All rows share these handlers. Each handler recovers its row from the sender's Tag
            ' or Name, except the name handler, which needs no row.
            AddHandler arrTxtDate(jj).Validating, AddressOf HandleDynamicButton_arrTxtDate_Validating
            AddHandler arrTxtDate(jj).TextChanged, AddressOf HandleDynamicButton_arrTxtDate
            AddHandler arrChk1(jj).CheckedChanged, AddressOf HandleDynamicButton_arrChk1
            AddHandler arrOptBen(jj).MouseClick, AddressOf HandleDynamicButton_arrOptBen
            AddHandler arrOptBat(jj).MouseClick, AddressOf HandleDynamicButton_arrOptBat
            AddHandler arrLst1(jj).SelectedIndexChanged, AddressOf HandleDynamicButton_arrLst1
            AddHandler arrPic(jj).MouseMove, AddressOf HandleDynamicButton_arrPic_MouseMove
            AddHandler arrPic(jj).MouseLeave, AddressOf HandleDynamicButton_arrPic_MouseLeave
        Next

        ' Shows and fills the first ListBox1.Text rows as soon as they exist.
        ChildSetUpLoad()

    End Sub


    Private Sub HandleDynamicButton_arrTxtName()

        ' Any name edit in edit-child mode reveals the save button.
        If FormFocusFrmFamily = "EditChildInf" Then BtnSaveOrEdit.Visible = True
        If ShowChildLoad = True Then Exit Sub

    End Sub

    Private Sub HandleDynamicButton_arrTxtDate(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim txtBx As MaskedTextBox
        Dim iUser As Integer
        txtBx = CType(sender, MaskedTextBox)
        iUser = txtBx.Tag

        ' In edit-child mode, typing in a date shows the save button and clears the yellow mark
        ' left by a failed validation.
        If FormFocusFrmFamily = "EditChildInf" Then
            BtnSaveOrEdit.Visible = True
            arrTxtDate(iUser).BackColor = Color.White
        End If
    End Sub

    Private Sub HandleDynamicButton_arrTxtDate_Validating(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim msgReturn As String
        Dim txtBx As MaskedTextBox
        Dim iUser As Integer
        txtBx = CType(sender, MaskedTextBox)
        iUser = txtBx.Tag


        ' An empty mask is skipped, so a blank date is never validated or marked.
        If arrTxtDate(iUser).Text = "  /  /" Then Exit Sub

        ' CheckDateValidation reads lblDateMask and lblDateValidation. It sets lblYDateSyntaxOk
        ' and y_StrDSize, the date size code kept per row.
        lblDateMask = arrTxtDate(iUser).MaskFull
        lblDateValidation = arrTxtDate(iUser).Text
        CheckDateValidation()
        ' The size code is stored for the row even when validation fails. ChildSetUpLoad later
        ' uses "4", "6" and "8" to rebuild the masked text.
        m_StrUsersDateLong(iUser) = y_StrDSize
        If lblYDateSyntaxOk = True Then
            lblChildDateSyntaxOk(iUser) = True
            arrTxtDate(iUser).BackColor = Color.White
            ' Sizes "4" and "6" are accepted partial dates and show their own notice. Only size
            ' "1" on failure marks the box yellow and clears the row's syntax flag.
            If y_StrDSize = "4" Then PartDMDateMessage()
            If y_StrDSize = "6" Then PartDDateMessage()

        Else
            If y_StrDSize = "1" Then
                arrTxtDate(iUser).BackColor = Color.Yellow
                WrongDateMessage()
                lblChildDateSyntaxOk(iUser) = False
            End If
        End If
        RefreshView()
    End Sub

    Private Sub HandleDynamicButton_arrLst1(ByVal sender As Object, ByVal e As System.EventArgs)
        ' arrLst1Addi is a one-shot flag: the first selection change after it is set is swallowed
        ' and the flag cleared.
        If arrLst1Addi = True Then
            arrLst1Addi = False
            Exit Sub ' This is in order to prevent running the Sub from Form.load
        End If

        Dim lst As ComboBox
        Dim iUser As Integer
        lst = CType(sender, ComboBox)
        iUser = lst.Tag

        ' The selected text is used as a row index, and that row's combo is given this row's
        ' number. Example: row 2 picks "5", so row 5's combo shows "2". The text must convert to a
        ' row between 1 and 20.
        newUser = arrLst1(iUser).Text
        oldUser = iUser
        arrLst1(newUser).Text = oldUser

        BtnSaveOrEdit.Visible = True
    End Sub

    Private Sub HandleDynamicButton_arrPic_MouseMove(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim pb As PictureBox
        Dim iUser As Integer
        pb = CType(sender, PictureBox)
        iUser = pb.Tag

        ' Hovering a thumbnail shows the same image in PicBiger, and leaving hides it again.
        PicBiger.Image = pb.Image
        PicBiger.Visible = True
    End Sub

    Private Sub HandleDynamicButton_arrPic_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        PicBiger.Visible = False
    End Sub

    Private Sub NeedToUpdate()
        BtnBack.Visible = False
        BtnSaveOrEdit.Visible = True
    End Sub

    Private Sub HandleDynamicButton_arrChk1(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim chkCheck As CheckBox
        chkCheck = sender
        ' The first check box change after a linked-child check marks the check as done and sets
        ' snia to 10.
        If msgStr = "CheckLinkedChild" Then
            msgStr = "CheckLinkedChildDone"
            snia = 10
        End If

        ' When linking families, the clicked row's Tag becomes iCheck and SaveLinkedFam takes
        ' over, with none of the row copying below.
        If FormFocusFamily = "LinkFamily" Then
            iCheck = chkCheck.Tag
            SaveLinkedFam()
            Exit Sub
        End If

        ' iCheck still points at the previously chosen row, which ShowFamAddParentInfo locked.
        ' That row is unlocked and cleared before a new row is chosen.
        If iCheck > 0 Then
            arrTxtName(iCheck).Enabled = True
            arrTxtDate(iCheck).Enabled = True
            arrOptBen(iCheck).Enabled = True
            arrOptBat(iCheck).Enabled = True
            '''''''''''''''''''''''''''''''''''''''''''''''''
            arrTxtName(iCheck).Text = ""
            arrTxtDate(iCheck).Text = "  /  /"
            arrOptBen(iCheck).Checked = False
            arrOptBat(iCheck).Checked = False
        End If

        iCheck = chkCheck.Tag

        ' Leaves only the clicked row checked, so the boxes behave as a single choice among the
        ' current rows. Each box that actually changes state raises CheckedChanged again, which
        ' runs this handler again.
        For i As Integer = 1 To ListBox1.Text
            If i = iCheck Then Continue For
            arrChk1(i).Checked = False
        Next i

        arrChk1(iCheck).Checked = True

        ' Copies the parent's name, date and gender into the chosen row and locks it.
        ShowFamAddParentInfo()
        If SetPnl = "Family" Then
            CheckTreeTxtFileds()
        End If

    End Sub

    Private Sub HandleDynamicButton_arrOptBen(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim OptB As RadioButton
        OptB = sender
        ' The loop finds the sender's row by name and sets both buttons of the pair explicitly. It
        ' only searches rows up to the current count.
        For i As Integer = 1 To ListBox1.Text
            If OptB.Name = "OptBen" & i Then
                arrOptBen(i).Checked = True
                arrOptBat(i).Checked = False
                CheckTreeTxtFileds()
            End If
        Next i
    End Sub

    Private Sub HandleDynamicButton_arrOptBat(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim OptB As RadioButton
        OptB = sender
        For i As Integer = 1 To ListBox1.Text
            If OptB.Name = "OptBat" & i Then
                arrOptBen(i).Checked = False
                arrOptBat(i).Checked = True
                CheckTreeTxtFileds()
            End If
        Next i
    End Sub

    Private Sub ShowFamAddParentInfo()


        arrTxtName(iCheck).Text = FamUserNameEdit


        ' And binds tighter than Or here. The condition holds for "11/11/1111" alone, or for size
        ' "4" with "1111", size "6" with "11/1111", or size "8" with "11/11/1111". Each of these
        ' clears the box to the empty mask.
        If FamUserDateEdit = "11/11/1111" Or FamUserDateEditLong = "4" And FamUserDateEdit = "1111" Or FamUserDateEditLong = "6" And FamUserDateEdit = "11/1111" Or FamUserDateEditLong = "8" And FamUserDateEdit = "11/11/1111" Then
            arrTxtDate(iCheck).Text = "  /  /"
        Else
            ' Partial dates are padded to fill the mask: size "4" value yyyy becomes "00/00/yyyy",
            ' and size "6" value mm/yyyy becomes "00/mm/yyyy".
            If FamUserDateEditLong = "4" Then arrTxtDate(iCheck).Text = "00/00/" & FamUserDateEdit
            If FamUserDateEditLong = "6" Then arrTxtDate(iCheck).Text = "00/" & FamUserDateEdit
            If FamUserDateEditLong = "8" Then arrTxtDate(iCheck).Text = FamUserDateEdit
        End If

        ' Gender code 1 selects male, and any other value selects female.
        If FamUserMinEditTmp = 1 Then
            arrOptBen(iCheck).Checked = True
        Else
            arrOptBat(iCheck).Checked = True
        End If

        ' The row is locked so the copied parent data can't be edited here.
        ' HandleDynamicButton_arrChk1 unlocks it when another row is chosen.
        arrTxtName(iCheck).Enabled = False
        arrTxtDate(iCheck).Enabled = False
        arrOptBen(iCheck).Enabled = False
        arrOptBat(iCheck).Enabled = False

    End Sub

    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click

        ' A non-empty FormFocusFrmFamily reloads the family info and the rows. In edit-child mode
        ' the grid is then hidden again.
        If FormFocusFrmFamily <> "" Then
            ShowFamilyInfo()
            ChildSetUpLoad()
            If FormFocusFrmFamily = "EditChildInf" Then ChildSetUpHide()
        End If

        BtnMoreSettings.Visible = True

        TlpSetAll.Visible = False
        ' A gender code of 2 leaves both parent gender buttons unchecked.
        If FamUserMinEdit = 2 Then
            RBtnMale.Checked = False
            RBtnFeMale.Checked = False

        End If
        ' Hiding the grid and clearing ShowChildLoad makes the next ShowChildPanel run the full
        ' setup path again.
        If ShowChildLoad = True Then
            HideChildSetUp()
            ShowChildLoad = False
        End If

        ' In edit-family mode, Back returns to the edit options and leaves the focus stack as it
        ' is.
        If FormFocusFamily = "EditFamily" Then
            BtnBack.Visible = False
            BtnSaveOrEdit.Visible = False
            PnlEditOptions.Visible = True
            Exit Sub
        End If

        If FormFocusFamily = "AddFamily" Then
            localStat = ""
            If aLang = "Heb" Then lblSetMIn.Text = "ציין תחילה את מין ההורה"
            If aLang = "Eng" Then lblSetMIn.Text = "Set Parent Gender First"
        End If

        ' Pops the current panel from the focus stack. At depth 1 or below there is nowhere to go
        ' back to, so Back is hidden, and PnlFocus shows the panel now on top.
        FamilyFormFocus(FormFocusNum) = ""
        FormFocusNum = FormFocusNum - 1
        If FormFocusNum <= 1 Then BtnBack.Visible = False
        PnlFocus()

    End Sub


    Private Sub HideChildSetUp()
        ' Hides all 20 rows whatever the current count. The radio buttons disappear with their
        ' hidden panel.
        For n As Integer = 1 To 20
            arrLst1(n).Visible = False
            arrChk1(n).Visible = False
            arrPic(n).Visible = False
            arrLbl(n).Visible = False
            arrTxtName(n).Visible = False
            arrOptPnl(n).Visible = False
            With arrOptBen(n)
            End With
            With arrOptBat(n)
            End With
            arrTxtDate(n).Visible = False
        Next
    End Sub

    Private Sub ChildSetUpLoad()

        Dim kk As Integer
        ' Needs ChildSetUp to have created the rows and a count no higher than 20. Outside edit
        ' mode, rows are only shown, and existing values stay.
        For kk = 1 To ListBox1.Text
            'for editing mode : Picture update from FB_FamPic path to Pic
            With arrPic(kk)
                If stat = "Edit" Then
                    ' The picture path is built from the picture folder and the member's picture
                    ' name. ImageLocation gets whatever findIfPicExistStr holds after
                    ' findIfPicExist runs.
                    findIfPicExistStr = FBPicFolderLocation & "\" & m_StrUsersPicDefName(kk)
                    findIfPicExist()
                    .ImageLocation = findIfPicExistStr
                End If

                .Visible = True
                .Name = "Pic" & kk
                .Tag = kk
            End With


            With arrLbl(kk)
                .Visible = True
                .Anchor = System.Windows.Forms.AnchorStyles.Bottom
                ' The label shows the row number.
                arrLbl(kk).Text = kk
            End With

            With arrTxtName(kk)
                .Visible = True
                If stat = "Edit" Then .Text = m_StrUsersName(kk)

            End With

            With arrTxtDate(kk)
                .Visible = True
                If stat = "Edit" Then
                    ' Same padding as in ShowFamAddParentInfo, taken from the stored size code and
                    ' date text of each member.
                    If m_StrUsersDateLong(kk) = "4" Then .Text = "00/00/" & m_StrUsersDateStr(kk)
                    If m_StrUsersDateLong(kk) = "6" Then .Text = "00/" & m_StrUsersDateStr(kk)
                    If m_StrUsersDateLong(kk) = "8" Then .Text = m_StrUsersDateStr(kk)
                End If
            End With
            arrOptPnl(kk).Visible = True
            If stat = "Edit" Then
                arrOptBen(kk).Checked = False
                arrOptBat(kk).Checked = False
                ' Gender code 1 is male and 0 is female. Any other code leaves both unchecked,
                ' since both are cleared first.
                If m_StrUsersMin(kk) = 1 Then arrOptBen(kk).Checked = True : arrOptBat(kk).Checked = False
                If m_StrUsersMin(kk) = 0 Then arrOptBen(kk).Checked = False : arrOptBat(kk).Checked = True

            End If
            ' This second pass must follow the first. It replaces the padded placeholder values
            ' "1111", "11/1111" and "11/11/1111" with the empty mask.
            With arrTxtDate(kk)
                .Visible = True
                If stat = "Edit" Then
                    If m_StrUsersDateLong(kk) = "4" And m_StrUsersDateStr(kk) = "1111" Then .Text = "  /  /"
                    If m_StrUsersDateLong(kk) = "6" And m_StrUsersDateStr(kk) = "11/1111" Then .Text = "  /  /"
                    If m_StrUsersDateLong(kk) = "8" And m_StrUsersDateStr(kk) = "11/11/1111" Then .Text = "  /  /"
                End If
            End With

        Next

    End Sub
    Private Sub ChildSetUpHide()
        ' Same hiding as HideChildSetUp. The gender panel hides its radio buttons too.
        For n As Integer = 1 To 20
            arrLst1(n).Visible = False
            arrChk1(n).Visible = False
            arrPic(n).Visible = False
            arrLbl(n).Visible = False
            arrTxtName(n).Visible = False
            arrOptPnl(n).Visible = False
            arrTxtDate(n).Visible = False

        Next
    End Sub
    Public Sub ChooseChild()
        ' Only numbers 21 and 22 open the pick-a-child grid for family S_StrFamId. Any other
        ' number goes straight to linking.
        If FamUserNumEdit > 20 And FamUserNumEdit < 23 Then
            NeedRefresh = True
            m_StrFamId = S_StrFamId
            ' These calls fill the member arrays, the ids, details and pictures, that
            ' ChildSetUpLoad reads, so they must run before it.
            GetFamilyUsersId()
            getFamilyUsersDetails() ' for editing purpose
            GetFamilyUsersPictures()
            PnlEditOptions.Visible = False
            PnlRemoveLink.Visible = False
            PnlMin.Visible = False
            PnlNewOrExistFamily.Visible = False
            TlPnlParents.Visible = False
            TlPnlParents.Dock = DockStyle.None
            TlpChild.Visible = True
            TlpChild.Dock = DockStyle.Fill
            ' Setting the count to the number of children makes ChildSetUpLoad and the handlers
            ' loop over exactly those rows.
            ListBox1.Text = m_StrChildNum
            If ShowChildLoad = False Then
                ChildSetUp()
            End If
            ' stat must be "Edit" before loading, so that the rows are filled with the stored
            ' values.
            stat = "Edit"
            ChildSetUpLoad()

            Dim it As Integer
            ' Every field is locked, and a member's check box stays usable only when
            ' m_StrUsersLoadFamId is "0". That leaves members without a linked family as the only
            ' ones that can be picked.
            For it = 1 To m_StrChildNum
                arrChk1(it).Visible = True
                arrChk1(it).Dock = DockStyle.Fill
                arrTxtName(it).Enabled() = False
                arrTxtDate(it).Enabled() = False
                arrOptBen(it).Enabled() = False
                arrOptBat(it).Enabled() = False
                If m_StrUsersLoadFamId(it) <> "0" Then
                    arrChk1(it).Enabled = False
                Else
                    arrChk1(it).Enabled = True

                End If
            Next
            ' Text here is the form's caption, and it tells the user what to pick.
            If aLang = "Heb" Then Text = "ציין את ההורה כילד המקושר"
            If aLang = "Eng" Then Text = "Check the Parent as Linked Child"

        Else ' Link two families
            If aLang = "Heb" Then Text = "קישור בין משפחות"
            If aLang = "Eng" Then Text = "Link between Families"
            SaveLinkedFam()

        End If
    End Sub

#End Region

End Class
