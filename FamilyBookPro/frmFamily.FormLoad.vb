' Prepares the family form when it opens and fills it for the mode held in the shared
' FormFocusFamily string: adding a first family, a family without a link, a family, a family whose
' parent gender must be set, editing, removing a link, or linking families. The Load handler sets
' captions through SetFormLang, lays out the overlapping panels in PnlTop, records the active
' panel in FamilyFormFocus and, in edit mode, runs the loaders and then ShowFamilyInfo, which
' copies the m_Str family fields into the controls. LoadAddUserInfo fills one parent from the
' FamUser edit values, and setColor paints controls from three shared color integers. BtnHome
' chooses how the form closes. Most inputs are shared variables set outside these methods, so they
' must hold the intended values before the form loads.
Partial Public Class frmFamily
    Inherits System.Windows.Forms.Form

    Private Sub frmFamily_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs first, before any layout or data loading in this form.
        frmTop.StopAllFrmTopAction()


        TlPnlParents.Dock = DockStyle.Fill

        ' PnlEditOptions, PnlMin and PnlRemoveLink all go in front into PnlTop, below the top bar,
        ' and overlap there, so each mode must set their Visible flags to choose the one the user
        ' sees.
        PnlTop.Controls.Add(PnlEditOptions)
        PnlEditOptions.Dock = DockStyle.Fill
        PnlEditOptions.BringToFront()

        PnlTop.Controls.Add(PnlMin)
        PnlMin.Dock = DockStyle.Fill
        PnlMin.BringToFront()

        TlpMin.Dock = DockStyle.Fill

        ' PnlRemoveLink is brought to front last, so it covers the other two when more than one is
        ' visible; the modes below choose a panel through visibility, not z-order.
        PnlTop.Controls.Add(PnlRemoveLink)
        PnlRemoveLink.Dock = DockStyle.Fill
        PnlRemoveLink.BringToFront()

        ' The form's size and place come from the shared hSize, tSize, wSize and lSize values, not
        ' from designer defaults.
        Me.Height = hSize
        Me.Top = tSize
        Me.Width = wSize
        Me.Left = lSize

        PnlMin.Location() = New System.Drawing.Point(0, 62)
        PnlNewOrExistFamily.Location() = New System.Drawing.Point(0, 62)
        SetFormLang()
        ' Reset the single-parent and divorce codes to neutral values before any mode runs: "Non"
        ' matches neither the "Father" nor the "Mother" branch in ShowFamilyInfo, and "0" checks
        ' no second-marriage option; edit mode reads them only after its loaders run.
        m_StrParentOneSet = "Non"
        m_strParentDivorce = "0"
        ' ShowHebDates is compared as the string "True", so only that exact text shows the Hebrew
        ' wedding date box, its two conversion buttons, the error panel and the example labels;
        ' any other value hides all eight controls.
        If ShowHebDates = "True" Then
            txtHebWedDate.Visible = True
            lblHebWedDate.Visible = True
            PnlError.Visible = True
            BtnConvertGtoH.Visible = True
            BtnConvertHtoG.Visible = True
            lblHebDateExample1.Visible = True
            lblHebDateExample2.Visible = True
            lblHebDateExample3.Visible = True
        Else
            txtHebWedDate.Visible = False
            lblHebWedDate.Visible = False
            PnlError.Visible = False
            BtnConvertGtoH.Visible = False
            BtnConvertHtoG.Visible = False
            lblHebDateExample1.Visible = False
            lblHebDateExample2.Visible = False
            lblHebDateExample3.Visible = False
        End If
        ' Provisional position; the button is recentred inside PnlSetAll near the end of this
        ' handler.
        BtnMoreSettings.Location() = New System.Drawing.Point(35, 36)
        ' Each mode below writes its panel name into slot 1 of FamilyFormFocus.
        FormFocusNum = 1

        ' LoadAddUserInfo branches on this copy: 1 fills the father side, any other value the
        ' mother side.
        FamUserMinEditTmp = FamUserMinEdit

        ' First-family mode shows only the parents table; the gender, new-or-existing, child and
        ' remove-link panels are hidden so nothing overlaps it.
        If FormFocusFamily = "AddFirstFamily" Then
            stat = "Save"
            FamilyFormFocus(FormFocusNum) = "PnlAddFamily"


            If aLang = "Heb" Then
                Me.Text = "הוסף את המשפחה הראשונה שלך"
                BtnSaveOrEdit.Text = "שמור"
            End If
            If aLang = "Eng" Then
                Me.Text = "Add Your First Family"
                BtnSaveOrEdit.Text = "Save"
            End If
            PnlMin.Visible = False
            PnlNewOrExistFamily.Visible = False
            TlpChild.Visible = False
            TlPnlParents.Visible = True
            PnlRemoveLink.Visible = False
        End If

        ' Without-link mode sets only stat, focus and captions; panel visibility keeps its
        ' designer state.
        If FormFocusFamily = "AddOnlyFamily" Then
            stat = "Save"
            FamilyFormFocus(FormFocusNum) = "PnlAddFamily"


            If aLang = "Heb" Then
                Me.Text = "הוסף משפחה ללא קישור"
                BtnSaveOrEdit.Text = "שמור"
            End If
            If aLang = "Eng" Then
                Me.Text = "Add Family Without a Link"
                BtnSaveOrEdit.Text = "Save"
            End If


        End If

        ' AddFamily mode hands captions to FrmAddFamilyText and the choice between new and
        ' existing family to ShowAddFamOrFromExist.
        If FormFocusFamily = "AddFamily" Then
            stat = "Save"
            FamilyFormFocus(FormFocusNum) = "PnlAddFamily"
            FrmAddFamilyText()
            ShowAddFamOrFromExist()
        End If


        ' Edit mode opens on the edit options panel with Back hidden, then loads in a fixed order;
        ' ShowFamilyInfo must come last because it only copies the m_Str fields and the user
        ' arrays into the controls.
        If FormFocusFamily = "EditFamily" Then
            stat = "Edit"
            FamilyFormFocus(FormFocusNum) = "PnlEditOptions"
            BtnBack.Visible = False
            tlpOptionsEdit.Dock = DockStyle.Fill
            With PnlEditOptions
                .Location() = New System.Drawing.Point(0, 84)
                .Height = 570
                .Visible = True
            End With

            If aLang = "Heb" Then
                Me.Text = "עריכת משפחה"
                BtnSaveOrEdit.Text = "עדכן"
            End If
            If aLang = "Eng" Then
                Me.Text = "Edit Family"
                BtnSaveOrEdit.Text = "Update"
            End If

            loadFamilyInfo()
            GetFamilyUsersId()
            getFamilyUsersDetails()
            ShowFamilyInfo()
            ' With no children there is nothing to reorder or edit, and with one child only
            ' reordering is pointless, so child editing stays enabled; any other count leaves both
            ' buttons unchanged.
            If m_StrChildNum = "0" Then
                BtnChangeChildOrder.Enabled = False
                BtnEditChildInf.Enabled = False
            End If
            If m_StrChildNum = "1" Then
                BtnChangeChildOrder.Enabled = False

            End If

        End If

        ' Gender mode puts FamUserNameEdit in the title, the person whose gender the user sets on
        ' PnlMin.
        If FormFocusFamily = "AddFamilyMin" Then
            stat = "Save"
            FamilyFormFocus(FormFocusNum) = "PnlMin"
            If aLang = "Heb" Then
                Me.Text = " קבע את המין של" & FamUserNameEdit
            End If
            If aLang = "Eng" Then
                Me.Text = "Set " & FamUserNameEdit & " Gender"
            End If
            FrmAddFamilyText()

        End If

        ' Remove-link mode hides every other panel so only PnlRemoveLink shows, and blanks the
        ' labels that name the linked parties.
        If FormFocusFamily = "DelLinkFamily" Then
            stat = "Edit"
            FamilyFormFocus(FormFocusNum) = "DelLinkFamily"
            PnlMin.Visible = False
            PnlNewOrExistFamily.Visible = False
            TlpChild.Visible = False
            TlPnlParents.Visible = False
            PnlRemoveLink.Visible = True
            LblDown.Visible = False
            lbl1userUp.Text = ""
            lbl2userUp.Text = ""
            LblParentNameIs.Text = ""
        End If


        ' Link mode only changes the title; stat and FamilyFormFocus keep whatever they held
        ' before.
        If FormFocusFamily = "LinkFamily" Then
            If aLang = "Heb" Then
                Me.Text = "קישור בין משפחות"
            End If
            If aLang = "Eng" Then
                Me.Text = "Link between Families"
            End If
        End If
        TlPnlParents.Dock = DockStyle.Fill
        TlpChild.Dock = DockStyle.Fill
        PnlRemoveLink.Dock = DockStyle.Fill
        ' Center the button in PnlSetAll. The / operator gives a Double that is rounded to Integer
        ' for Point; a 200-wide panel and a 75-wide button give 62.5, which rounds to 62 because
        ' ties go to the even number.
        BtnMoreSettings.Location() = New System.Drawing.Point((PnlSetAll.Width - BtnMoreSettings.Width) / 2, _
         (PnlSetAll.Height - BtnMoreSettings.Height) / 2)


        ' Every mode except AddFirstFamily goes through PnlFocus.
        If FormFocusFamily <> "AddFirstFamily" Then
            PnlFocus()
        End If
        txtFatherName.TabIndex = 0
        txtMotherName.TabIndex = 1
        txtFamilyName.TabIndex = 2
        txtOldFamilyName.TabIndex = 3
        ' The save/edit button starts hidden in every mode, even though its caption was set above.
        BtnSaveOrEdit.Visible = False
        ' ChildSetUp runs only for the three add modes and edit mode; the gender, remove-link and
        ' link modes skip it.
        If FormFocusFamily = "EditFamily" Or FormFocusFamily = "AddFirstFamily" Or FormFocusFamily = "AddFamily" Or FormFocusFamily = "AddOnlyFamily" Then
            ChildSetUp()

        End If
    End Sub

    ''' <summary>
    ''' Copies the loaded family values into the controls and decides which controls are enabled.
    ''' Each date goes through the shared checker: CheckDsize and CheckDfs are set, CheckUdates is
    ''' called, then CheckDStr supplies the text and lblXDateSyntaxOk the syntax result, so each
    ''' result must be read right after its own call before the next date overwrites it.
    ''' </summary>
    Private Sub ShowFamilyInfo()

        lblErrorMsgStop()
        msgStr = ""
        txtFatherName.Text = m_StrAbaName
        txtMotherName.Text = m_StrImaName
        txtFamilyName.Text = m_StrFamName
        txtOldFamilyName.Text = m_StrImaFamName

        ' In a single-parent family the absent parent's name and birth date cannot be edited.
        If m_StrParentOneSet = "Father" Then
            txtMotherName.Enabled = False
            txtMotherDate.Enabled = False
        End If
        If m_StrParentOneSet = "Mother" Then
            txtFatherName.Enabled = False
            txtFatherDate.Enabled = False
        End If
        CheckDsize = m_StrDSize
        CheckDfs = m_StrWedDate
        CheckUdates()
        txtWedDate.Text = CheckDStr
        lblWedDateSyntaxOk = lblXDateSyntaxOk
        ' Gregorian-to-Hebrew conversion is offered only when the wedding date passed the syntax
        ' check.
        If lblWedDateSyntaxOk = True Then
            BtnConvertGtoH.Enabled = True
        Else
            BtnConvertGtoH.Enabled = False
        End If
        ' A nonzero child count enables the child list button, but a zero count does not disable
        ' it here.
        ListBox1.Text = m_StrChildNum
        If m_StrChildNum <> "0" Then
            BtnShowChild.Enabled = True
        End If

        ChkShowBothFam.Checked = m_StrShowBothFamName
        txtHebWedDate.Text = m_StrWedDateHeb
        ' Hebrew-to-Gregorian conversion needs a Hebrew date, so an empty one disables it.
        If m_StrWedDateHeb = "" Then
            BtnConvertHtoG.Enabled = False
        Else
            BtnConvertHtoG.Enabled = True
        End If
        ' Only the exact text " and ", spaces included, selects RBtnAnd; any other value selects
        ' RBtnVe.
        If m_strLang = " and " Then
            RBtnAnd.Checked = True
        Else
            RBtnVe.Checked = True
        End If
        ' The GoTo jumps skip the absent parent's birth date: "Mother" skips the father at index
        ' 21, "Father" skips the mother at index 22, and "Non" reads both.
        If m_StrParentOneSet = "Mother" Then
            GoTo Another
        End If
        CheckDsize = m_StrUsersDateLong(21)
        CheckDfs = m_StrUsersDate(21)
        CheckUdates()
        txtFatherDate.Text = CheckDStr
        lblFatherDateSyntaxOk = lblXDateSyntaxOk
Another:
        If m_StrParentOneSet = "Father" Then
            GoTo Another1
        End If
        CheckDsize = m_StrUsersDateLong(22)
        CheckDfs = m_StrUsersDate(22)
        CheckUdates()
        txtMotherDate.Text = CheckDStr
        lblMotherDateSyntaxOk = lblXDateSyntaxOk
Another1:
        ' Both raw dates are kept whatever the single-parent setting is.
        m_StrAbaDate = m_StrUsersDate(21)
        m_StrImaDate = m_StrUsersDate(22)
        ' findIfPicExistStr is both the input and the output of findIfPicExist, so the picture
        ' path is read from it after the call.
        findIfPicExistStr = FBPicFolderLocation & "\" & m_StrUsersPicDefName(21)
        findIfPicExist()
        PicAba.ImageLocation = findIfPicExistStr
        PicAba.SizeMode = PictureBoxSizeMode.StretchImage
        findIfPicExistStr = FBPicFolderLocation & "\" & m_StrUsersPicDefName(22)
        findIfPicExist()
        PicIma.ImageLocation = findIfPicExistStr
        PicIma.SizeMode = PictureBoxSizeMode.StretchImage

        ' Clear the three options, then set them from the code: "1" checks second marriage and
        ' divorced, "2" second marriage and widowed, "9" second marriage alone; any other code
        ' leaves all three clear.
        rbtDivorse.Checked = False
        rbtWidow.Checked = False
        ChkSecoundMerried.Checked = False
        If m_strParentDivorce = "1" Or m_strParentDivorce = "2" Or m_strParentDivorce = "9" Then
            ChkSecoundMerried.Checked = True
            If m_strParentDivorce = "1" Then
                rbtDivorse.Checked = True
            End If
            If m_strParentDivorce = "2" Then
                rbtWidow.Checked = True
            End If
        End If
        ' "0" means no divorce date, so the box keeps its current text.
        If m_strParentDivorceDate <> "0" Then
            txtDivorseDate.Text = m_strParentDivorceDate
        End If

        ' Any nonzero count checks the box, but only a positive one also locks it and the
        ' second-marriage box; a negative value checks it and leaves it editable.
        If m_StrAbaGaros <> 0 Then
            chkFather.Checked = True
        End If

        If m_StrImaGrosa <> 0 Then
            chkMother.Checked = True
        End If

        If m_StrAbaGaros > 0 Or m_StrImaGrosa > 0 Then
            ChkSecoundMerried.Enabled = False
            If m_StrAbaGaros > 0 Then
                chkFather.Enabled = False
            End If
            If m_StrImaGrosa > 0 Then
                chkMother.Enabled = False
            End If
        End If

        ' Single-parent state wins over the settings above: the present parent's box is checked
        ' and editable, while the other single-parent box and the absent parent's second-marriage
        ' box are disabled.
        If m_StrParentOneSet = "Father" Then
            chkOneFather.Checked = True
            chkOneFather.Enabled = True
            chkOneMother.Enabled = False
            chkMother.Enabled = False

        End If
        If m_StrParentOneSet = "Mother" Then
            chkOneMother.Checked = True
            chkOneMother.Enabled = True
            chkOneFather.Enabled = False
            chkFather.Enabled = False
        End If
        If ShowGarosChild = True Then
            ChkShowGarosChilds.Checked = True
        Else
            ChkShowGarosChilds.Checked = False
        End If
        ' Offer order numbers from 1 to the maximum; with a maximum below 1 the list stays empty
        ' while the text still shows the current number.
        For i As Integer = 1 To GarosFamOrderMax
            CmbGarosFamilyShowOrder.Items.Add(i)
        Next
        CmbGarosFamilyShowOrder.Text = GarosFamOrderNum
        If ShowGrosaChild = True Then
            ChkShowGrosaChilds.Checked = True
        Else
            ChkShowGrosaChilds.Checked = False
        End If

        For i As Integer = 1 To GrosaFamOrderMax
            CmbGrosaFamilyShowOrder.Items.Add(i)
        Next
        CmbGrosaFamilyShowOrder.Text = GrosaFamOrderNum

        TlpSetAll.Enabled = True
    End Sub
    ''' <summary>
    ''' Fills one parent from the person being added. The family name goes into the father's family
    ''' field or the mother's maiden field and is locked, while the other parent's fields are
    ''' cleared and opened for input.
    ''' </summary>
    Private Sub LoadAddUserInfo()
        If FamUserMinEditTmp = 1 Then  ' then the add Dad

            txtMotherName.Text = ""
            txtMotherDate.Text = ""
            txtOldFamilyName.Text = ""
            txtFatherName.Text = FamUserNameEdit

            ' And binds tighter than Or, so this matches "11/11/1111" at any length, "1111" at
            ' length 4, "11/1111" at 6 or "11/11/1111" at 8, and those values clear the box.
            ' Otherwise the date is padded to day/month/year: length "6" with "03/1950" becomes
            ' "00/03/1950".
            If FamUserDateEdit = "11/11/1111" Or FamUserDateEditLong = "4" And FamUserDateEdit = "1111" Or _
            FamUserDateEditLong = "6" And FamUserDateEdit = "11/1111" Or FamUserDateEditLong = "8" _
            And FamUserDateEdit = "11/11/1111" Then
                txtFatherDate.Text = ""
            Else
                If FamUserDateEditLong = "4" Then
                    txtFatherDate.Text = "00/00/" & FamUserDateEdit
                End If
                If FamUserDateEditLong = "6" Then
                    txtFatherDate.Text = "00/" & FamUserDateEdit
                End If
                If FamUserDateEditLong = "8" Then
                    txtFatherDate.Text = FamUserDateEdit
                End If
            End If
            txtFamilyName.Text = FamUserFamilyNameEdit
            ' The father's name is locked only when one was supplied, so an empty name can still
            ' be typed.
            If FamUserNameEdit <> "" Then
                txtFatherName.Enabled = False
            End If
            txtFamilyName.Enabled = False
            txtMotherName.Enabled = True
            txtMotherDate.Enabled = True
            txtOldFamilyName.Enabled = True
        Else
            txtFatherName.Text = ""
            txtFatherDate.Text = ""
            txtFamilyName.Text = ""
            txtMotherName.Text = FamUserNameEdit
            ' Same tests as the father branch, but a matching date leaves "  /  /" instead of an
            ' empty box.
            If FamUserDateEdit = "11/11/1111" Or FamUserDateEditLong = "4" And FamUserDateEdit = "1111" Or _
            FamUserDateEditLong = "6" And FamUserDateEdit = "11/1111" Or FamUserDateEditLong = "8" _
            And FamUserDateEdit = "11/11/1111" Then
                txtMotherDate.Text = "  /  /"
            Else
                If FamUserDateEditLong = "4" Then
                    txtMotherDate.Text = "00/00/" & FamUserDateEdit
                End If
                If FamUserDateEditLong = "6" Then
                    txtMotherDate.Text = "00/" & FamUserDateEdit
                End If
                If FamUserDateEditLong = "8" Then
                    txtMotherDate.Text = FamUserDateEdit
                End If
            End If
            txtOldFamilyName.Text = FamUserFamilyNameEdit
            If FamUserNameEdit <> "" Then
                txtMotherName.Enabled = False
            End If
            txtOldFamilyName.Enabled = False
            txtFatherName.Enabled = True
            txtFatherDate.Enabled = True
            txtFamilyName.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Paints the form in three shades from shared packed ARGB integers: ColorSelectIntHigh for the
    ''' top bar, the edit options panel and the Hebrew date help, ColorSelectInt for the buttons,
    ''' and ColorSelectIntLow for the error label and the upper strip.
    ''' </summary>
    Private Sub setColor()
        TlpTop.BackColor = System.Drawing.Color.FromArgb(ColorSelectIntHigh)  'top panel

        BtnShowChild.BackColor = Drawing.Color.FromArgb(ColorSelectInt)

        BtnBack.BackColor = Drawing.Color.FromArgb(ColorSelectInt)


        BtnEditFam.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnEditChildInf.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnChangeChildNum.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnChangeChildOrder.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnSpecialOptions.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnMoreSettings.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnContinu.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnExistFam.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnNewFam.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnHome.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        PnlEditOptions.BackColor = Drawing.Color.FromArgb(ColorSelectIntHigh)
        BtnConvertHtoG.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnConvertGtoH.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        PnlError.BackColor = Drawing.Color.FromArgb(ColorSelectIntHigh)
        lblHebDateExample1.BackColor = Drawing.Color.FromArgb(ColorSelectIntHigh)
        lblHebDateExample2.BackColor = Drawing.Color.FromArgb(ColorSelectIntHigh)
        lblHebDateExample3.BackColor = Drawing.Color.FromArgb(ColorSelectIntHigh)

        BtnRemoveLinkedFamNO.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnRemoveLinkedFamYes.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnSaveOrEdit.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnConflictPrevies.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        BtnConflictNext.BackColor = Drawing.Color.FromArgb(ColorSelectInt)
        lblError.BackColor = Drawing.Color.FromArgb(ColorSelectIntLow)
        TlpTopUp.BackColor = Drawing.Color.FromArgb(ColorSelectIntLow)
    End Sub

    ''' <summary>
    ''' Sets captions for "Heb" or "Eng", and any other value leaves the designer text. Hebrew also
    ''' shows the Hebrew asterisk picture and lays out LblDown right to left; English does the
    ''' reverse.
    ''' </summary>
    Private Sub SetFormLang()
        If aLang = "Heb" Then

            lblFatherName.Text = "שם האב"
            lblMotherName.Text = "שם האם"
            lblFamilyName.Text = "שם המשפחה"
            lblOldFamilyName.Text = "שם נעורים"
            lblFatherDate.Text = "תאריך לידה"
            lblMotherDate.Text = "תאריך לידה"
            lblWedDate.Text = "ת. נישואים"
            lblHebWedDate.Text = "ת. עברי"
            lblParentsTitle.Text = "ציין כאן את פרטי ההורים"
            LblDown.Text = "להקמת משפחה חדשה חובה לציין לפחות את השדות עם הכוכביות"
            lblChildNum.Text = "מספר הילדים"
            BtnShowChild.Text = "הצג רשימת ילדים"
            BtnBack.Text = "חזור"
            BtnHome.Text = "בית"
            lblSetMIn.Text = "ציין תחילה את מין ההורה"

            RBtnFeMale.Text = "נקבה"
            RBtnMale.Text = "זכר"

            lbl1famUp.Text = "בין משפחת"
            lbl2famUp.Text = "למשפחת"

            lblChooseEditOption.Text = "בחר באחת מהאפשרויות לעריכה"
            BtnEditFam.Text = "עדכון פרטי משפחה"
            BtnEditChildInf.Text = "שינוי פרטי הילדים"

            BtnChangeChildNum.Text = "שינוי מספר הילדים"
            BtnChangeChildOrder.Text = "שינוי סדר הילדים"
            BtnSpecialOptions.Text = "הגדרות מיוחדות"
            BtnMoreSettings.Text = "הגדרות מיוחדות"

            ChkSecoundMerried.Text = "נישואים שניים"
            chkFather.Text = "לאב"
            chkMother.Text = "לאם"
            lblOneParent.Text = "משפחה חד הורית"
            chkOneFather.Text = "לאב"
            chkOneMother.Text = "לאם"
            BtnContinu.Text = "שמור קישור"
            lblSolveConflicts.Text = "פתור קונפליקט"
            lblSolveConflictPress.Text = "לחץ לבחירה"
            lblSolveConflict.Text = "סוג"
            BtnExistFam.Text = "בחר ממשפחה קיימת"
            BtnNewFam.Text = "צור משפחה חדשה"
            lblRemoveLinkedFam.Text = "האם להסיר את הקישור בין המשפחות?"
            rbtDivorse.Text = "גרושים"
            rbtWidow.Text = "אלמן/ה"
            lblDivorceFromYearTxt.Text = "משנת"
            ChkShowGarosChilds.Text = "הצג ילדי גרוש"
            ChkShowGrosaChilds.Text = "הצג ילדי גרושה"
            PicAstrixHeb.Visible = True
            PicAstrixEng.Visible = False
            LblDown.RightToLeft = RightToLeft.Yes
        End If
        If aLang = "Eng" Then

            lblFatherName.Text = "Father Name"
            lblMotherName.Text = "Mother Name"
            lblFamilyName.Text = "Family Name"
            lblOldFamilyName.Text = "Maiden Name"
            lblFatherDate.Text = "Birth Date"
            lblMotherDate.Text = "Birth Date"
            lblWedDate.Text = "Wedding Date"
            lblHebWedDate.Text = "Hebrew Date"
            lblShowBothFam.Text = "Show the Family Name of Both Parents"
            lblParentsTitle.Text = "Details of the Parents"
            LblDown.Text = "For a New Family fill Up the three Fields with Asterisk"
            lblChildNum.Text = "Child's Number"
            BtnShowChild.Text = "Show Child List"
            BtnBack.Text = "Back"
            BtnHome.Text = "Home"
            lblSetMIn.Text = "Set Parent Gender First"

            RBtnFeMale.Text = "Female"
            RBtnMale.Text = "Male"

            lbl1famUp.Text = "Between"
            lbl2famUp.Text = "To"

            lblChooseEditOption.Text = "Select One of the Options to Edit"
            BtnEditFam.Text = "Edit Family Info"
            BtnEditChildInf.Text = "Edit Child Info"

            BtnChangeChildNum.Text = "Change Child Number"
            BtnChangeChildOrder.Text = "Change Child Order"
            BtnSpecialOptions.Text = "Special Settings"
            BtnMoreSettings.Text = "Special Settings"

            ChkSecoundMerried.Text = "Second Merried"
            chkFather.Text = "To Father"
            chkMother.Text = "To Mother"
            lblOneParent.Text = "Singel Parent"
            chkOneFather.Text = "To Father"
            chkOneMother.Text = "To Mother"
            BtnContinu.Text = "Save Link"
            lblSolveConflicts.Text = "Solve Conflict"
            lblSolveConflictPress.Text = "Click to Select"
            lblSolveConflict.Text = "Type"
            BtnExistFam.Text = "Select Exist Fam"
            BtnNewFam.Text = "Create New Family"
            lblRemoveLinkedFam.Text = "Are You Sure You Want to Remove the Link Between the Families"
            rbtDivorse.Text = "Divorcee"
            rbtWidow.Text = "Widow"
            lblDivorceFromYearTxt.Text = "Year"
            ChkShowGarosChilds.Text = "Show Divorcee Child"
            ChkShowGrosaChilds.Text = "Show Ex Child"
            PicAstrixHeb.Visible = False
            PicAstrixEng.Visible = True
            LblDown.RightToLeft = RightToLeft.No
        End If
    End Sub
    Private Sub TableLayoutPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpTop.Paint

    End Sub


    Private Sub BtnShowChild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' With noFamilyClose set, End stops the whole application at once, without closing forms in
    ''' the normal way; otherwise NeedRefresh chooses between CloseAndRefresh and EndFrame.
    ''' </summary>
    Private Sub BtnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHome.Click
        If noFamilyClose = True Then
            End
        End If
        If NeedRefresh = True Then
            CloseAndRefresh()
        Else
            EndFrame()
        End If
    End Sub

End Class
