' Finishes building the tree window and handles its options: a background picture choice, a
' right-to-left flag, theme colours, and closing back to frmTop. State is shared through module
' variables such as FormFocusTree, setPPs, TreeR2L and BackgoundPicSelect rather than passed
' between methods. Timer1 ends the wait phase by calling checkT or checkFamT according to
' FormFocusTree, then enables generation radio buttons from setPPs. CloseAll undoes the selection
' and picture caches before handing control back to frmTop.
Imports System.Windows.Forms.ComboBox
Imports FamilyBookPro.varaiables
Imports OleDb


Partial Public Class frmTree
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the selected user and family, blanks only the picture cache of the current mode,
    ''' resets setPPs to 0 and re-enables frmTop's timer before closing, then brings frmTop forward.
    ''' </summary>
    Private Sub CloseAll()

        pp_StrUserId = 0
        pp_strUserName = ""
        pp_StrFamName = ""
        pp_StrFamId = 0
        If FormFocusTree = "ShowUsersTree" Then
            ' Rows 1 to 2000 and columns 0 to 24 are cleared; row 0 is left untouched.
            For i = 1 To 2000
                For j = 0 To 24
                    PsloadUserPics(i, j) = ""
                Next
            Next
        End If

        If FormFocusTree = "ShowFamilyTree" Then
            ' Indices 1 to 1000 are cleared; element 0 is left as it was.
            For i = 1 To 1000
                PsloadFamPics(i) = ""

            Next
        End If

        setPPs = 0
        frmTop.TmrActionEnable()
        Me.Close()
        frmTop.BringToFront()


    End Sub


    Private Sub BtnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHome.Click

        CloseAll()
    End Sub

    Private Sub frmTree_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Nothing here means the numeric default, so a colour value of 0 keeps the designer
        ' colours.
        If ColorSelectInt <> Nothing Then
            setColor()
        End If


    End Sub

    ''' <summary>
    ''' The base shade goes to buttons, the High shade to the main layout and wait panel, and the
    ''' Low shade to the control layout.
    ''' </summary>
    Private Sub setColor()
        BtnHome.BackColor = Color.FromArgb(ColorSelectInt)
        BtnCreateTree.BackColor = Color.FromArgb(ColorSelectInt)
        BtnChooseStartupFam.BackColor = Color.FromArgb(ColorSelectInt)
        TlpMain.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpControl.BackColor = Color.FromArgb(ColorSelectIntLow)
        BtnClear.BackColor = Color.FromArgb(ColorSelectInt)
        PnlWait.BackColor = Color.FromArgb(ColorSelectIntHigh)


    End Sub

    Private Sub PicTree3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicTree3.Click
        ' The preview copies the thumbnail's location, but the stored path is rebuilt from
        ' FBPicDefFolderLocation plus a fixed file name.
        PictureBox1.ImageLocation = PicTree3.ImageLocation
        BackgoundPicSelect = FBPicDefFolderLocation + "\FBTree3.jpg"

    End Sub

    Private Sub PicTree1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicTree1.Click
        PictureBox1.ImageLocation = PicTree1.ImageLocation
        BackgoundPicSelect = FBPicDefFolderLocation + "\FBTree1.jpg"

    End Sub

    Private Sub PicTree2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicTree2.Click
        PictureBox1.ImageLocation = PicTree2.ImageLocation
        BackgoundPicSelect = FBPicDefFolderLocation + "\FBTree2.jpg"
    End Sub

    Private Sub PicTree4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicTree4.Click
        PictureBox1.ImageLocation = PicTree4.ImageLocation
        BackgoundPicSelect = FBPicDefFolderLocation + "\FBTree4.jpg"
    End Sub

    Private Sub lblSearchUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ' Clears both the preview and the stored path, so no background is carried forward.
        PictureBox1.Image = Nothing
        BackgoundPicSelect = ""
    End Sub

    Private Sub BtnPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Captions change only for "Heb" or "Eng"; any other aLang keeps the current text, yet the
        ' settings panel is shown in every case.
        If aLang = "Heb" Then
            ChkParentsL2R.Text = "הצג הורים מימין למשמאל = אבא ואמא"
            ChkChildL2R.Text = "הצג ילדים מימין למשמאל = ילד ראשון, שני וכדומה"

        End If
        If aLang = "Eng" Then
            ChkParentsL2R.Text = "Show Parents from right to left"
            ChkChildL2R.Text = "Show Children from right to left"

        End If
        TlpSettings.Visible = True
    End Sub

    Private Sub ChkParentsL2R_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This box and ChkRtL both write TreeR2L, so whichever changed last decides the direction.
        If ChkParentsL2R.Checked = True Then
            TreeR2L = True
        Else
            TreeR2L = False
        End If

    End Sub

    Private Sub TlpMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpMain.Paint

    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click

    End Sub

    Private Sub lblWait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWait.Click

    End Sub

    Private Sub lblSetTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSetTree.Click

    End Sub

    Private Sub ChkRtL_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkRtL.CheckedChanged
        If ChkRtL.Checked = True Then
            TreeR2L = True
        Else
            TreeR2L = False
        End If

    End Sub

    Private Sub lblStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStatus.Click

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The counter is not reset here, so once tSnia reaches 2 the work runs on that tick and
        ' the timer then stops itself.
        tSnia = tSnia + 1
        If tSnia >= 2 Then
            Timer1.Enabled = False
            Frmlist.Visible = False
            If FormFocusTree = "ShowUsersTree" Then
                checkT()
                PnlWait.Visible = False
                ' setPPs sets the deepest generation offered: 5 or 1 allows only level 1, 4 allows
                ' up to 2, 20 or 7 allows all three; any other value leaves the buttons unchanged.
                If setPPs = 5 Or setPPs = 1 Then
                    RbtDor1.Checked = True
                    RbtDor1.Enabled = True
                    RbtDor2.Enabled = False
                    RbtDor3.Enabled = False

                End If
                If setPPs = 4 Then
                    RbtDor2.Checked = True
                    RbtDor1.Enabled = True
                    RbtDor2.Enabled = True
                    RbtDor3.Enabled = False
                End If
                If setPPs = 20 Or setPPs = 7 Then
                    RbtDor3.Checked = True
                    RbtDor1.Enabled = True
                    RbtDor2.Enabled = True
                    RbtDor3.Enabled = True

                End If


            End If


            If FormFocusTree = "ShowFamilyTree" Then
                ' Progress moves to 4, 8 and 9 around checkFamT, so Maximum must be at least 9 or
                ' setting Value throws.
                ProgressBar1.Value = 4
                checkFamT()
                ProgressBar1.Value = 8
                PnlWait.Visible = False
                ProgressBar1.Value = 9

            End If

        End If
        ' Runs on every tick, including the first one before the wait panel is hidden.
        BtnHome.Visible = True


    End Sub


    Private Sub PnlWait_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlWait.Paint

    End Sub

    Private Sub RbtDor1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtDor1.CheckedChanged



    End Sub


End Class
