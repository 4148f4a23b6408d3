' Handles the parent options on the family form: the gender radio buttons, the one-father check
' box and the display options for the Grosa and Garos child lists. The gender buttons compare the
' chosen parent gender with FamUserMinEdit and show either a conflict prompt or a continue prompt
' in lblSetMIn. On click they push the next panel name onto FamilyFormFocus at FormFocusNum before
' PnlFocus shows it. The one-father box locks or unlocks the mother fields, and it refuses to turn
' on when m_StrUsersLoadFamId(22) is nonzero. Texts are set only when aLang is "Heb" or "Eng"; any
' other value leaves them unchanged.
Option Strict Off
Option Explicit On

Imports WMPLib
Imports Scripting
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System
Imports OleDb
Imports System.Management
Imports System.Runtime.InteropServices.Marshal
#Disable Warning BC42016 ' ההמרה מ- 'Double' ל- 'Single' יכולה לגרום לאובדן נתונים
#Disable Warning BC42105 ' לא נמצא ערך החזרה בכל הנתיבים של הקוד
#Disable Warning BC42025 ' נגישה באמצעות formfrmfamily מרובה
#Disable Warning BC42104 ' המשתנה 'SelectedFatherFamName' משמש לפני הקצאת ערך אליו. חריגת NullReferenceException תוצג בזמן הריצה.
#Disable Warning BC42016 ' ההמרה מ- 'Double' ל- 'Single' יכולה לגרום לאובדן נתונים
#Disable Warning BC42105 ' לא נמצא ערך החזרה בכל הנתיבים של הקוד
#Disable Warning BC42016 ' ההמרה מ- 'Double' ל- 'Integer' יכולה לגרום לאובדן נתונים
#Disable Warning BC42016 ' ההמרה מ- 'Double' ל- 'Integer' יכולה לגרום לאובדן נתונים

Partial Public Class frmFamily
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' When FamUserMinEdit is 1, a female parent clashes with the linked child, so localStat
    ''' becomes "SetMinConflict" and FamUserMinEditTmp is left as it was. Otherwise 0 is staged in
    ''' FamUserMinEditTmp. The form title is reset in both cases.
    ''' </summary>
    Private Sub RBtnFeMale_CheckedChanged_1(sender As Object, e As EventArgs) Handles RBtnFeMale.CheckedChanged
        ' RBtnFeMale.CheckedChanged

        If FamUserMinEdit = 1 Then
            localStat = "SetMinConflict"

            If aLang = "Heb" Then lblSetMIn.Text = "הילד שקישרת הוא בן וההורה הוא נקבה" & vbNewLine & "לחץ האם להמשיך"
            If aLang = "Eng" Then lblSetMIn.Text = "The Child You Linked is a Boy and the Parnet is Female"

        Else
            localStat = "SetMin"
            FamUserMinEditTmp = 0
            If aLang = "Heb" Then lblSetMIn.Text = "לחץ על המשך"
            If aLang = "Eng" Then lblSetMIn.Text = "Press on Continue"
        End If
        If aLang = "Heb" Then Text = "צור או קשר למשפחה קיימת"
        If aLang = "Eng" Then Text = "Create or Link to Existing Family"
    End Sub

    ''' <summary>
    ''' Mirrors the female handler: a FamUserMinEdit of 0 clashes with a male parent, and otherwise
    ''' 1 is staged in FamUserMinEditTmp.
    ''' </summary>
    Private Sub RBtnMale_CheckedChanged1(sender As Object, e As EventArgs) Handles RBtnMale.CheckedChanged
        ' RBtnMale.CheckedChanged
        If FamUserMinEdit = 0 Then
            localStat = "SetMinConflict"

            If aLang = "Heb" Then lblSetMIn.Text = "הילד שקישרת הוא בת וההורה הוא זכר" & vbNewLine & "לחץ האם להמשיך"
            If aLang = "Eng" Then lblSetMIn.Text = "The Child You Linked is a Girl and the Parnet is Male"
        Else
            localStat = "SetMin"
            FamUserMinEditTmp = 1

            If aLang = "Heb" Then lblSetMIn.Text = "לחץ על המשך"
            If aLang = "Eng" Then lblSetMIn.Text = "Press on Continue"
        End If


        If aLang = "Heb" Then Text = "צור או קשר למשפחה קיימת"
        If aLang = "Eng" Then Text = "Create or Link to Existing Family"
    End Sub

    Private Sub RBtnFeMale_Click1(sender As System.Object, e As System.EventArgs) Handles RBtnFeMale.Click
        ' A conflict flagged by the CheckedChanged handler makes this click only reset the flag to
        ' "SetMin". A further click on the already checked button raises no CheckedChanged, so
        ' that click goes on past this point.
        If localStat = "SetMinConflict" Then
            localStat = "SetMin"
            Exit Sub
        End If
        ' In link mode, the choice only reveals BtnContinu, and the panel stack is not advanced.
        If FormFocusFamily = "LinkFamily" Then
            BtnContinu.Visible = True
            Exit Sub
        End If
        FamUserMinEditTmp = 0


        Call LoadAddUserInfo()
        ' The counter is raised before the write, so the next panel name becomes the new top; for
        ' example, going from 2 to 3 fills slot 3.
        FormFocusNum = FormFocusNum + 1
        CheckNumberOfFamilies()
        ' After CheckNumberOfFamilies runs, a MaxFamilyRows of 0 or 1 queues "PnlAddFamily", while
        ' 2 or more queues "PnlNewOrExistFamily".
        If MaxFamilyRows <= 1 Then
            FamilyFormFocus(FormFocusNum) = "PnlAddFamily"
        Else
            FamilyFormFocus(FormFocusNum) = "PnlNewOrExistFamily"
        End If

        FormFocusFamily = "AddFamily"
        Call PnlFocus()
    End Sub

    Private Sub RBtnMale_Click1(sender As System.Object, e As System.EventArgs) Handles RBtnMale.Click
        If localStat = "SetMinConflict" Then
            localStat = "SetMin"
            Exit Sub
        End If
        If FormFocusFamily = "LinkFamily" Then
            BtnContinu.Visible = True
            Exit Sub
        End If
        FamUserMinEditTmp = 1


        Call LoadAddUserInfo()
        FormFocusNum = FormFocusNum + 1

        ' Here the next panel is chosen by ShowAddFamOrFromExist, not inline as in the female
        ' click handler.
        Call ShowAddFamOrFromExist()


        FormFocusFamily = "AddFamily"
        Call PnlFocus()
    End Sub

    Private Sub chkOneFather_CheckedChanged_2(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOneFather.CheckedChanged
        ' chkOneFather.CheckedChanged
        'params one father

        BtnMoreSettings.Visible = False
        If chkOneFather.Checked Then
            ' One-father mode is refused when m_StrUsersLoadFamId(22) is nonzero. The message is
            ' started with TmrMessage and the box is unchecked again.
            If m_StrUsersLoadFamId(22) <> 0 Then

                If aLang = "Heb" Then lblError.Text = "האם מקושרת. יש למחוק תחילה את הקישור בין המשפחות"
                If aLang = "Eng" Then lblError.Text = "Mother is Linked Between two Families. Remove the Link first"


                TmrMessage.Enabled = True

                ' snia is reset to 0 each time TmrMessage is started in this file.
                snia = 0

                ' Setting Checked to False raises CheckedChanged again. The nested call runs the
                ' unchecked branch and CheckTreeTxtFileds, and then this call hides the save
                ' button and exits.
                chkOneFather.Checked = False
                BtnSaveOrEdit.Visible = False

                Exit Sub
            End If

            ' The two one-parent boxes are kept exclusive. Clearing chkOneMother can raise that
            ' box's own CheckedChanged handler.
            chkOneMother.Checked = False
            chkMother.Enabled = False

            txtMotherName.Enabled = False
            txtMotherDate.Enabled = False
            PnlHebEng.Enabled = False
            ' Because the Then branch is empty, the warning about removing the mother's data and
            ' pictures appears only outside the three add modes.
            If FormFocusFamily = "AddFirstFamily" Or FormFocusFamily = "AddFamily" Or FormFocusFamily = "AddOnlyFamily" Then
            Else

                If aLang = "Heb" Then lblError.Text = "פרטי האם והקישור לתמונות יימחקו"
                If aLang = "Eng" Then lblError.Text = "Mother Info and Linked Pictures will Removed"

                TmrMessage.Enabled = True

                snia = 0
            End If
        Else
            ' chkOneMother is made available again only while chkFather is unchecked.
            If chkFather.Checked = False Then chkOneMother.Enabled = True
            ' As ChkSecoundMerried and the load set it: only with a second marriage, not when locked.
            If ChkSecoundMerried.Checked And m_StrImaGrosa <= 0 Then chkMother.Enabled = True
            txtMotherName.Enabled = True
            txtMotherDate.Enabled = True
            ' In "SpecialOptions" the father and mother name boxes are not re-enabled here; in
            ' every other mode both are.
            If FormFocusFrmFamily = "SpecialOptions" Then
            Else
                txtFatherName.Enabled = True
                txtMotherName.Enabled = True
            End If

            ' When the one parent set was the father, unchecking asks for a mother name, keeps the
            ' parent name and date boxes enabled, and disables TlpSetAll.
            If m_StrParentOneSet = "Father" Then
                If aLang = "Heb" Then lblError.Text = "תן שם לאמא במשפחה"
                If aLang = "Eng" Then lblError.Text = "Set the  Name of the Mother"
                TmrMessage.Enabled = True

                snia = 0
                txtFatherName.Enabled = True
                txtMotherName.Enabled = True
                txtMotherDate.Enabled = True


                TlpSetAll.Enabled = False
            End If
        End If
        CheckTreeTxtFileds()
    End Sub


    Private Sub CmbGarosFamilyShowOrder_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGarosFamilyShowOrder.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' One handler serves the text of both show-order combo boxes.
    ''' </summary>
    Private Sub CmbGarosFamilyShowOrder_TextChanged(sender As Object, e As EventArgs) Handles CmbGarosFamilyShowOrder.TextChanged, CmbGrosaFamilyShowOrder.TextChanged
        CheckTreeTxtFileds()
    End Sub

    ''' <summary>
    ''' Copies the check state into ShowGrosaChild so the flag is current when CheckTreeTxtFileds
    ''' runs.
    ''' </summary>
    Private Sub ChkShowGrosaChilds_CheckedChanged(sender As Object, e As EventArgs) Handles ChkShowGrosaChilds.CheckedChanged
        If ChkShowGrosaChilds.Checked = True Then
            ShowGrosaChild = True
        Else
            ShowGrosaChild = False
        End If
        CheckTreeTxtFileds()

    End Sub

    ''' <summary>
    ''' Same as the Grosa handler, for ShowGarosChild.
    ''' </summary>
    Private Sub ChkShowGarosChilds_CheckedChanged_1(sender As Object, e As EventArgs) Handles ChkShowGarosChilds.CheckedChanged
        If ChkShowGarosChilds.Checked = True Then
            ShowGarosChild = True
        Else
            ShowGarosChild = False
        End If
        CheckTreeTxtFileds()

    End Sub
End Class
