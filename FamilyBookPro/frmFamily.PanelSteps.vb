' Shows one panel layout of the family form at a time, chosen by the step name that
' FamilyFormFocus holds at the current step FormFocusNum, and records the active layout in SetPnl.
' PnlFocus handles every step name except the child step itself and hands that one to
' SetChildPanel. FrmAddFamilyText builds the window and parents-title captions in Hebrew or
' English from FamUserNameEdit, FamUserNumEdit, FamUserMinEdit and aLang, so those must be set
' before it runs. OldSize fits the window height and top position to HReso.
Partial Public Class frmFamily
    Inherits System.Windows.Forms.Form

    Private Sub PnlFocus()
        ' When step 1 is "PnlEditOptions", steps 1 to 3 return here without reaching the loop
        ' below. Steps 2 and 3 only set the Back button and leave the panels as they were, while
        ' steps above 3 fall through to the loop.
        If FamilyFormFocus(1) = "PnlEditOptions" Then

            If FormFocusNum = 1 Then
                PnlEditOptions.Visible = True
                PnlRemoveLink.Visible = False
                PnlMin.Visible = False
                PnlNewOrExistFamily.Visible = False
                BtnBack.Visible = False
                Exit Sub

            ElseIf FormFocusNum = 2 Then

                BtnBack.Visible = False
                Exit Sub

            ElseIf FormFocusNum = 3 Then

                BtnBack.Visible = True
                Exit Sub

            End If

        End If

        If FormFocusNum > 1 Then BtnBack.Visible = True

        ' The body runs only on the pass where i equals FormFocusNum, so only steps 1 to 4 change
        ' panels; any other step number only touches the Back button.
        For i = 1 To 4

            If FormFocusNum = i Then

                If FamilyFormFocus(FormFocusNum) = "PnlMin" Then

                    PnlEditOptions.Visible = False
                    PnlRemoveLink.Visible = False
                    PnlNewOrExistFamily.Visible = False
                    TlPnlParents.Visible = False
                    TlpChild.Visible = False
                    PnlMin.Visible = True

                End If


                ' Only this layout turns BtnMoreSettings on, and no layout in this class turns it
                ' off.
                If FamilyFormFocus(FormFocusNum) = "PnlAddFamily" Then


                    PnlEditOptions.Visible = False
                    PnlRemoveLink.Visible = False
                    PnlMin.Visible = False
                    PnlNewOrExistFamily.Visible = False
                    TlpChild.Visible = False
                    BtnMoreSettings.Visible = True
                    TlPnlParents.Visible = True

                    If ShowChildLoad = True Then Call ChildSetUpHide()

                    ' SetPnl holds "Family" for the parent-style layouts and "Child" for the child
                    ' layout set in SetChildPanel.
                    SetPnl = "Family"
                End If

                If FamilyFormFocus(FormFocusNum) = "PnlEditFamily" Then

                    PnlEditOptions.Visible = False
                    PnlRemoveLink.Visible = False
                    PnlMin.Visible = False
                    PnlNewOrExistFamily.Visible = False
                    TlPnlParents.Visible = True
                    TlpChild.Visible = False
                    If ShowChildLoad = True Then Call ChildSetUpHide()


                    SetPnl = "Family"

                End If

                If FamilyFormFocus(FormFocusNum) = "PnlNewOrExistFamily" Then

                    PnlEditOptions.Visible = False
                    PnlRemoveLink.Visible = False
                    PnlMin.Visible = False
                    PnlNewOrExistFamily.Visible = True
                    TlPnlParents.Visible = False
                    TlpChild.Visible = False
                    SetPnl = "Family"

                End If

                If FamilyFormFocus(FormFocusNum) = "PnlAddChild" Then

                    Call SetChildPanel()

                End If
            End If
        Next

    End Sub

    Private Sub SetChildPanel()

        TlPnlParents.Visible = False
        TlpChild.Visible = True
        PnlEditOptions.Visible = False
        PnlRemoveLink.Visible = False
        PnlMin.Visible = False
        PnlNewOrExistFamily.Visible = False

        SetPnl = "Child"

    End Sub
    Private Sub FrmAddFamilyText()

        Dim nameText As String

        ' nameText stays Nothing when the name is empty and the number is 21 or more, or when
        ' Hebrew is used and FamUserMinEdit is neither 0 nor 1; concatenation treats Nothing as
        ' empty, so the captions then carry no name. Example: English, empty name, number 5,
        ' FamUserMinEdit 1 gives "Child Number 5" and the caption "Add Family to Child Number 5 as
        ' a Father".
        If FamUserNameEdit = "" Then

            If FamUserNumEdit < 21 Then


                If aLang = "Heb" Then

                    If FamUserMinEdit = 1 Then

                        nameText = "ילד מספר " & FamUserNumEdit

                    End If

                    If FamUserMinEdit = 0 Then

                        nameText = "ילדה מספר " & FamUserNumEdit

                    End If

                End If


                If aLang = "Eng" Then
                    nameText = "Child Number " & FamUserNumEdit
                End If

            End If


        Else

            nameText = FamUserNameEdit

        End If


        ' Hebrew gives 21 and 22 separate captions, while English treats both alike; numbers below
        ' 21 pick the caption by FamUserMinEdit, and numbers above 22 get the second-family
        ' caption.
        If aLang = "Heb" Then

            If FamUserNumEdit = 22 Then Text = "הוסף משפחה ל" & nameText & " כילדה"

            If FamUserNumEdit = 21 Then Text = "הוסף משפחה ל" & nameText & " כילד"

            If FamUserNumEdit < 21 Then

                If FamUserMinEdit = 1 Then Text = "הוסף משפחה ל" & nameText & " כאבא"
                If FamUserMinEdit = 0 Then Text = "הוסף משפחה ל" & nameText & " כאמא"

            End If

            If FamUserNumEdit > 22 Then Text = "הוסף משפחה שניה ל" & nameText

            BtnSaveOrEdit.Text = "שמור"

            ' Only the numbers 21 and 22 put the name into the parents title.
            If FamUserNumEdit > 20 And FamUserNumEdit < 23 Then lblParentsTitle.Text = "ציין כאן את פרטי ההורים של " & nameText

            If FamUserNumEdit < 21 Then lblParentsTitle.Text = "ציין כאן את פרטי ההורים"
            If FamUserNumEdit > 22 Then lblParentsTitle.Text = "ציין כאן את פרטי ההורים"


        End If

        If aLang = "Eng" Then
            If FamUserNumEdit > 20 And FamUserNumEdit < 23 Then Text = "Add Family to " & nameText & " as Child"

            If FamUserNumEdit < 21 Then

                If FamUserMinEdit = 1 Then Text = "Add Family to " & nameText & " as a Father"
                If FamUserMinEdit = 0 Then Text = "Add Family to " & nameText & " as a Mother"

            End If

            If FamUserNumEdit > 22 Then Text = "Add Second Family to " & nameText

            BtnSaveOrEdit.Text = "Save"

            If FamUserNumEdit > 20 And FamUserNumEdit < 23 Then lblParentsTitle.Text = "Details of " & nameText & " Parents"

            If FamUserNumEdit < 21 Then lblParentsTitle.Text = "Details of the Parents"
            If FamUserNumEdit > 22 Then lblParentsTitle.Text = "Details of the Parents"
        End If

    End Sub

    ''' <summary>
    ''' Example: HReso 900 gives height 700 and top (900 - 700) / 2 = 100. HReso 640 gives height
    ''' CInt(640 * 78 / 80) = 624 and top CInt(624 / 80) = CInt(7.8) = 8.
    ''' </summary>
    Private Sub OldSize()

        Dim Htopscreen As Integer
        Dim hg As Integer

        If HReso > 650 Then
            hg = 700
            Htopscreen = CInt((HReso - hg) / 2)

        End If

        If HReso <= 650 Then
            hg = CInt(HReso * 78 / 80)
            Htopscreen = CInt(hg * 1 / 80)
        End If

        Me.Height = hg
        Me.Top = Htopscreen

    End Sub


End Class
