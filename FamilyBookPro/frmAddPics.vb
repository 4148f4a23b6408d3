''' <summary>
''' A dialog that collects one set of details (file name, title, description, date, age, period and
''' up to three subject categories) to apply to every dragged picture. Loading stops the main
''' window's actions, localizes the labels, fills the subject combo boxes and restores the last
''' entries from the a_ cache fields. Saving converts the entries into the p_ fields, converting
''' category text to subject numbers and filling in defaults for an empty date or age. It also
''' refreshes the a_ cache so the next opening shows the same values. Save, Cancel and Home all
''' leave through BtnHomeClose, which re-enables the main window's actions.
''' </summary>
Public Class frmAddPics

    Private Sub BtnSavePictures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSavePictures.Click

        ' The backup choice is passed on as the strings "True" or "False", not as a Boolean.
        If ChkPicCopyBackup.Checked = True Then
            CopyPicBackuptmp = "True"
        Else
            CopyPicBackuptmp = "False"
        End If

        'Save picture information  to save 
        If TxtFileName.Text <> "" Then
            ' The entered name always gets ".jpg" appended, so "Trip" becomes "Trip.jpg"; an empty
            ' box stays empty.
            p_StrPicNameSetAll = TxtFileName.Text & ".jpg"
        Else
            p_StrPicNameSetAll = ""
        End If
        p_StrPicTitle = txtTitle.Text
        p_StrPicDescribe = txtDescribe.Text

        'Add no date to pictures
        'If PicDate = 0 or Empty 
        If txtPicDate.MaskFull = True Then
            p_StrPicDate = txtPicDate.Text
        Else
            ' A date whose mask is not completely filled is saved as this fixed placeholder rather
            ' than as partial text.
            p_StrPicDate = "11/11/1111"
        End If
        ' CheckDatesWith00 works through shared fields: the two inputs are set first, then the
        ' result is read from CheckDatesWith00DateNeedUpdate and DateCultureStrDate after the
        ' call, so this order must be kept.
        CheckDatesWith00DateOnStr = p_StrPicDate
        CheckDatesWith00DateOnTxt = txtPicDate.Text
        CheckDatesWith00()
        p_StrDSize = u_StrDSizeS
        If CheckDatesWith00DateNeedUpdate = True Then p_StrPicDate = DateCultureStrDate

        'if Age = 0 or Empty
        If txtPicAge.Text = "" Then
            ' An empty age is stored as 0.
            p_StrPicAge = 0
        Else
            p_StrPicAge = txtPicAge.Text
        End If

        p_StrPicPeriod = txtPicHebDate.Text

        'v7000006
        ' Find text to number when save
        SubTextCheck = CmbCategory1.Text
        ' Each category goes through SubTextCheck into findSubjectTextToNum and comes back in
        ' SubNumCheck. An empty box gives -1, and text matching no known subject also gives -1.
        If SubTextCheck = "" Then
            p_StrPicCategory1 = -1
        Else
            findSubjectTextToNum()
            p_StrPicCategory1 = SubNumCheck
        End If
        SubTextCheck = CmbCategory2.Text
        If SubTextCheck = "" Then
            p_StrPicCategory2 = -1
        Else
            findSubjectTextToNum()
            p_StrPicCategory2 = SubNumCheck
        End If
        SubTextCheck = CmbCategory3.Text
        If SubTextCheck = "" Then
            p_StrPicCategory3 = -1
        Else
            findSubjectTextToNum()
            p_StrPicCategory3 = SubNumCheck
        End If

        ' The a_ fields keep the raw control text so that LoadCacheInfo can put it back the next
        ' time the dialog opens.
        a_StrPicNameSetAll = TxtFileName.Text
        a_StrPicTitle = txtTitle.Text
        a_StrPicDescribe = txtDescribe.Text
        a_StrPicDate = txtPicDate.Text
        a_StrPicAge = txtPicAge.Text
        a_StrPicPeriod = txtPicHebDate.Text
        a_StrPicCategory1 = CmbCategory1.Text
        a_StrPicCategory2 = CmbCategory2.Text
        a_StrPicCategory3 = CmbCategory3.Text

        a_StrPicCopyCheck = ChkPicCopyBackup.Checked

        ' Save takes the same exit as Home, but only Cancel sets the FormFocusAddPics flag, so the
        ' caller can tell the two apart by that flag.
        BtnHomeClose()

        System.Windows.Forms.Application.DoEvents()
    End Sub

    Dim SubNumCheck As Integer
    Dim SubTextCheck As String

    ''' <summary>
    ''' Linear scan over the first maxSubject entries. If the same text appears twice, the later
    ''' index wins. With subjectText = {"Family","Trips"} and subjectNum = {4,9}, "Trips" yields 9,
    ''' and an unknown text leaves -1.
    ''' </summary>
    Private Sub findSubjectTextToNum()
        Dim i As Integer

        SubNumCheck = -1

        For i = 0 To varaiables.maxSubject - 1
            If varaiables.subjectText(i) = SubTextCheck Then
                SubNumCheck = varaiables.subjectNum(i)
            End If
        Next

    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click

        ' This flag is the only signal that the user cancelled instead of saving.
        FormFocusAddPics = "CancelfrmAddPicsParameters"

        BtnHomeClose()
    End Sub
    Private Sub BtnHome_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHome.Click
        BtnHomeClose()
    End Sub
    ''' <summary>
    ''' Re-enables the main window's timer actions, which frmAddPics_Load stopped, then closes the
    ''' dialog. It prepares msgStr with the dragged-picture count for whatever reads it next and
    ''' brings frmTop forward.
    ''' </summary>
    Private Sub BtnHomeClose()

        frmTop.TmrActionEnable()
        ' The window that showed this dialog disposes it once ShowDialog returns.
        Me.Close()

        ' Only "Heb" and "Eng" are handled; any other aLang leaves msgStr unchanged.
        If aLang = "Heb" Then
            msgStr = "גררת " & DragPicCount & " תמונות לשמירה" & vbNewLine & "בסיום לחץ על שמירה והמתן"
        End If
        If aLang = "Eng" Then
            msgStr = "You Draged " & DragPicCount & " Pictures to Save" & vbNewLine & "Then Press to Save and Wait"
        End If

        Call frmTop.BringToFront()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPicAge.TextChanged

    End Sub

    Private Sub BtnSavePictures_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSavePictures.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnSavePictures_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnSavePictures.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub BtnCancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnCancel_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnCancel.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub frmAddPics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Main-window actions are stopped here and resumed only in BtnHomeClose, so every exit
        ' must go through that method.
        frmTop.StopAllFrmTopAction()
        SetFormLang()
        ' Runs after SetFormLang so that this title, which includes the picture count, replaces
        ' the generic one.
        If aLang = "Heb" Then
            Me.Text = "קבע מידע זהה לכל " & DragPicCount & " התמונות "
        End If
        If aLang = "Eng" Then
            Me.Text = "Set Same Details for All the " & DragPicCount & " Pictures"
        End If
        ' LoadCacheInfo runs afterwards and sets the same checkbox from a_StrPicCopyCheck, so the
        ' cached value is the one that remains.
        If CopyPicBackup = "True" Then
            ChkPicCopyBackup.Checked = True
        Else
            ChkPicCopyBackup.Checked = False
        End If
        ' The subject lists are built before the cached category texts are written back into the
        ' combo boxes.
        Call loadSubjects()
        Call LoadCacheInfo()
    End Sub
    Public Sub loadSubjects()

        ' Clears a leftover add-subject entry in either language so it is not treated as a real
        ' category.
        If CmbCategory1.Text = "הוספת נושא" Or CmbCategory1.Text = "Add Subject" Then
            CmbCategory1.Text = ""
        End If
        If CmbCategory2.Text = "הוספת נושא" Or CmbCategory2.Text = "Add Subject" Then
            CmbCategory2.Text = ""
        End If
        If CmbCategory3.Text = "הוספת נושא" Or CmbCategory3.Text = "Add Subject" Then
            CmbCategory3.Text = ""
        End If

        ' getAllSubjects is called before LoadAddSubject, which reads varaiables.subjectText and
        ' maxSubject.
        Call getAllSubjects()

        LoadAddSubject()

    End Sub
    Private Sub LoadCacheInfo()

        TxtFileName.Text = a_StrPicNameSetAll
        txtTitle.Text = a_StrPicTitle
        txtDescribe.Text = a_StrPicDescribe
        ' If a_StrPicDate is Nothing, the masked box receives an empty string instead.
        txtPicDate.Text = If(a_StrPicDate, "")
        txtPicAge.Text = a_StrPicAge
        txtPicHebDate.Text = a_StrPicPeriod
        CmbCategory1.Text = a_StrPicCategory1
        CmbCategory2.Text = a_StrPicCategory2
        CmbCategory3.Text = a_StrPicCategory3

        ChkPicCopyBackup.Checked = a_StrPicCopyCheck

    End Sub
    Private Sub LoadAddSubject()
        CmbCategory1.Items.Clear()
        CmbCategory2.Items.Clear()
        CmbCategory3.Items.Clear()

        ' All three boxes get the same full subject list, in array order, followed by the
        ' add-subject entry.
        For i = 0 To varaiables.maxSubject - 1
            CmbCategory1.Items.Add(subjectText(i))
            CmbCategory2.Items.Add(subjectText(i))
            CmbCategory3.Items.Add(subjectText(i))

        Next
        Call addAddSubject()
    End Sub
    ''' <summary>
    ''' The add-subject entry is always the last item. It is added only for "Heb" or "Eng", so with
    ''' any other language there is nothing to open the subject dialog from.
    ''' </summary>
    Private Sub addAddSubject()
        '        At the end add choose option
        If varaiables.aLang = "Heb" Then
            CmbCategory1.Items.Add("הוספת נושא")
            CmbCategory2.Items.Add("הוספת נושא")
            CmbCategory3.Items.Add("הוספת נושא")

        End If
        If varaiables.aLang = "Eng" Then
            CmbCategory1.Items.Add("Add Subject")
            CmbCategory2.Items.Add("Add Subject")
            CmbCategory3.Items.Add("Add Subject")
        End If

    End Sub
    Private Sub SetFormLang()
        ' Only the two supported languages are handled; for any other value the controls keep
        ' their designer text.
        If aLang = "Heb" Then
            'Form Header
            Me.Text = "קבע מידע זהה לכל התמונות"

            'Top section
            lblInfo.Text = "כאן תוכלו לתת מידע זהה לגבי כל התמונות שבחרתם"

            'Save Link checkbox
            ChkSaveToPic.Text = "שמור קישור של התמונות גם למשפחה"

            'Enter same info textbox
            lblFileName.Text = "תן שם קובץ זהה לכל התמונות"
            lblPicTitle.Text = "כותרת"
            lblPicDescribe.Text = "תיאור"
            lblPicDate.Text = "תאריך"
            lblPicHebDate.Text = "תקופה"
            lblAge.Text = "גיל"
            BtnCategories.Text = "נושאים"
            lblCategory1.Text = "נושא 1"
            lblCategory2.Text = "נושא 2"
            lblCategory3.Text = "נושא 3"
            BtnCleanText.Text = "נקה"

            'Cancel and save btn
            BtnCancel.Text = "בטל"
            BtnSavePictures.Text = "שמור תמונות"
            ChkPicCopyBackup.Text = "העתק גם תמונות מקור לספרית גיבוי"

            lblSameInfo.Text = "קבע פרטים לגבי כל התמונות שנגררו"
        End If
        If aLang = "Eng" Then
            'Form Header
            Me.Text = "Set Same Details for All the Pictures"

            'Top section
            lblInfo.Text = "You Can Set Same Details of all the Pictures Added"

            'Save Link checkbox
            ChkSaveToPic.Text = "Save Link of the Pictures to Family"

            'Enter same info textbox
            lblFileName.Text = "Set Same File Name to All Pic"
            lblPicTitle.Text = "Title"
            lblPicDescribe.Text = "Description"
            lblPicDate.Text = "Date"
            lblPicHebDate.Text = "Period"
            lblAge.Text = "Age"
            BtnCategories.Text = "Categories"
            lblCategory1.Text = "Category 1"
            lblCategory2.Text = "Category 2"
            lblCategory3.Text = "Category 3"
            BtnCleanText.Text = "Clear"

            'Cancel and save btn
            BtnCancel.Text = "Cancel"
            BtnSavePictures.Text = "Save pictures"
            ChkPicCopyBackup.Text = "Copy Pictures to Backup Folder"

            lblSameInfo.Text = "Save same Info in all Draged Pictures"
        End If
    End Sub


    Private Sub ChkSaveToPic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSaveToPic.CheckedChanged

    End Sub

    Private Sub lblPicHebDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPicHebDate.Click

    End Sub
    Private Sub loadFrmAddPicSubject()
        With frmPicSubject
            ' The subject dialog is laid out right-to-left for Hebrew and for English when
            ' aLangRtl is set, and it opens modally.
            If varaiables.aLang = "Heb" Or (varaiables.aLang = "Eng" And varaiables.aLangRtl) Then
                .RightToLeft = System.Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = System.Windows.Forms.RightToLeft.No
            End If
            .ShowDialog()
        End With
    End Sub
    Dim userSubject1, userSubject2, userSubject3 As String
    ''' <summary>
    ''' Choosing the add-subject entry opens the subject dialog. Any other choice is remembered in
    ''' userSubject1, then the lists are rebuilt and the remembered texts are written back into the
    ''' three boxes.
    ''' </summary>
    Private Sub CmbCategory1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCategory1.SelectedIndexChanged
        If CmbCategory1.Text = "הוספת נושא" Or CmbCategory1.Text = "Add Subject" Then
            Call loadFrmAddPicSubject()
        Else

            userSubject1 = CmbCategory1.Text

            ChangeAddSubject()
            ShowTextCategory()
            tmrCmbChange.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Every subject that is not currently shown in any of the three boxes is added to all three
    ''' lists. The nested checks can only be reached once the outer test has already excluded those
    ''' subjects. Example: with subjects A, B, C, D, box 1 showing B and box 3 showing D, each list
    ''' becomes A, C, then the add-subject entry.
    ''' </summary>
    Private Sub ChangeAddSubject()

        CmbCategory1.Items.Clear()
        CmbCategory2.Items.Clear()
        CmbCategory3.Items.Clear()

        For i = 0 To varaiables.maxSubject - 1
            If varaiables.subjectText(i) = CmbCategory1.Text _
                Or varaiables.subjectText(i) = CmbCategory2.Text _
                Or varaiables.subjectText(i) = CmbCategory3.Text Then
            Else
                CmbCategory1.Items.Add(subjectText(i))
                If varaiables.subjectText(i) = CmbCategory2.Text _
                Or varaiables.subjectText(i) = CmbCategory3.Text Then
                Else
                    CmbCategory2.Items.Add(subjectText(i))
                    If varaiables.subjectText(i) = CmbCategory3.Text Then
                    Else
                        CmbCategory3.Items.Add(subjectText(i))
                    End If
                End If
            End If

        Next
        Call addAddSubject()
    End Sub

    Private Sub TxtFileName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFileName.TextChanged

    End Sub

    Private Sub txtTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged

    End Sub

    ''' <summary>
    ''' Writes the remembered category texts back once more on the next tick, then switches the
    ''' timer off, so it fires only once per selection.
    ''' </summary>
    Private Sub tmrCmbChange_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCmbChange.Tick
        ShowTextCategory()
        'v7000005 this code stop timer after seconds of activity
        tmrCmbChange.Enabled = False
    End Sub
    ''' <summary>
    ''' Restores all three boxes from the userSubject fields; a field that was never set gives an
    ''' empty box.
    ''' </summary>
    Private Sub ShowTextCategory()
        CmbCategory1.Text = userSubject1
        CmbCategory2.Text = userSubject2
        CmbCategory3.Text = userSubject3
    End Sub
    Private Sub CmbCategory2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCategory2.SelectedIndexChanged
        If CmbCategory2.Text = "הוספת נושא" Or CmbCategory2.Text = "Add Subject" Then
            Call loadFrmAddPicSubject()
        Else
            userSubject2 = CmbCategory2.Text

            ChangeAddSubject()
            ShowTextCategory()
            tmrCmbChange.Enabled = True
        End If
    End Sub



    Private Sub CmbCategory3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        userSubject3 = CmbCategory3.Text

        ChangeAddSubject()
        ShowTextCategory()
        tmrCmbChange.Enabled = True
    End Sub

    ''' <summary>
    ''' Empties the cached a_ text fields and reloads them into the controls. a_StrPicCopyCheck is
    ''' not reset here, so the backup checkbox keeps its cached state.
    ''' </summary>
    Private Sub BtnCleanText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCleanText.Click

        a_StrPicNameSetAll = ""
        a_StrPicTitle = ""
        a_StrPicDescribe = ""
        a_StrPicDate = ""
        a_StrPicAge = ""
        a_StrPicPeriod = ""
        a_StrPicCategory1 = ""
        a_StrPicCategory2 = ""
        a_StrPicCategory3 = ""
        LoadCacheInfo()

    End Sub

    Private Sub txtPicDate_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txtPicDate.MaskInputRejected

    End Sub

    ''' <summary>
    ''' varaiables.CheckDate sets lblDateSyntaxOk. A blank mask in either separator style is shown
    ''' white. Otherwise the colour depends only on lblDateSyntaxOk, yellow when it is False,
    ''' whether or not the mask is full. Focus is never held back, because e.Cancel is not set.
    ''' </summary>
    Private Sub txtPicDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPicDate.Validating
        Dim dateBox As MaskedTextBox = CType(sender, MaskedTextBox)

        varaiables.CheckDate(txtPicDate.Text)

        If txtPicDate.Text = "  /  /" Or txtPicDate.Text = "  -  -" Then
            txtPicDate.BackColor = Color.White
        Else

            If varaiables.lblDateSyntaxOk = True And txtPicDate.MaskFull = True Then
                txtPicDate.BackColor = Color.White
            ElseIf varaiables.lblDateSyntaxOk = False And txtPicDate.MaskFull = True Then
                txtPicDate.BackColor = Color.Yellow
            ElseIf varaiables.lblDateSyntaxOk = False And txtPicDate.MaskFull = False Then
                txtPicDate.BackColor = Color.Yellow
            ElseIf varaiables.lblDateSyntaxOk = True And txtPicDate.MaskFull = False Then
                txtPicDate.BackColor = Color.White
            End If

        End If
    End Sub

    Private Sub ChkPicCopyBackup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnBackupFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBackupFolder.Click

        Dim procFBBackup As New Process
        Dim sPath As String

        ' The backup folder sits under the application path and is opened in Windows Explorer.
        sPath = varaiables.AppPath & "\FBPicturesCopy"


        procFBBackup.StartInfo.FileName = "explorer.exe"
        procFBBackup.StartInfo.Arguments = ShellPath(sPath)
        procFBBackup.Start()
        ' WaitForExit keeps this handler from returning until the started explorer process ends.
        If procFBBackup.HasExited = False Then
            procFBBackup.WaitForExit()
        End If
        procFBBackup.Close()
        procFBBackup.Dispose()

    End Sub
    ''' <summary>
    ''' Three shades are taken from integer ARGB values: the high one for the top panel, the middle
    ''' one for the buttons and the form, the low one for the command panel.
    ''' </summary>
    Private Sub setColor()
        TlpTop.BackColor = System.Drawing.Color.FromArgb(varaiables.ColorSelectIntHigh)

        BtnCategories.BackColor = System.Drawing.Color.FromArgb(varaiables.ColorSelectInt)
        BtnBackupFolder.BackColor = System.Drawing.Color.FromArgb(varaiables.ColorSelectInt)
        BtnCleanText.BackColor = System.Drawing.Color.FromArgb(varaiables.ColorSelectInt)
        BtnCancel.BackColor = System.Drawing.Color.FromArgb(varaiables.ColorSelectInt)
        BtnSavePictures.BackColor = System.Drawing.Color.FromArgb(varaiables.ColorSelectInt)
        Me.BackColor = System.Drawing.Color.FromArgb(varaiables.ColorSelectInt)

        TlpCmd.BackColor = System.Drawing.Color.FromArgb(varaiables.ColorSelectIntLow)
    End Sub
    Private Sub frmAddPics_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' A colour value of 0 keeps the designer colours; any other value reapplies the selected
        ' colours on each paint.
        If varaiables.ColorSelectInt = 0 Then
        Else
            Call setColor()
        End If
    End Sub

    Private Sub TlpTop_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpTop.Paint

    End Sub

    Private Sub BtnCategories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCategories.Click

    End Sub

    Private Sub lblCategory3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCategory3.Click

    End Sub

    ''' <summary>
    ''' Handles the third box the same way as the first two: the add-subject entry opens the subject
    ''' dialog, and any other choice is remembered in userSubject3 before the lists are rebuilt.
    ''' </summary>
    Private Sub CmbCategory3_SelectedIndexChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCategory3.SelectedIndexChanged
        If CmbCategory3.Text = "הוספת נושא" Or CmbCategory3.Text = "Add Subject" Then
            Call loadFrmAddPicSubject()
        Else
            userSubject3 = CmbCategory3.Text
            ChangeAddSubject()
            ShowTextCategory()
            tmrCmbChange.Enabled = True
        End If
    End Sub
End Class
