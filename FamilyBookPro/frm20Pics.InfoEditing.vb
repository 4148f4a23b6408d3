' Edits and saves the caption data of the picture shown in a 20-picture browsing form, and drives
' its slideshow, zoom, pop-up menus and flashing status line. Key presses and category changes in
' the info controls only reveal BtnPicUpdate, through updatePicInfo, which refuses when DBWrite is
' False. Clicking BtnPicUpdate copies the controls into the shared p_ fields, calls
' UpdateEditPicInfo between LockPicLike and LockPicLikeRelease, and then mirrors the same values
' into the per-picture arrays indexed by iPicNum. Status text goes through msgStr and
' messageOn20Pics, and tmrMessage_Tick flashes it and then clears it. Slideshow state lives in
' runStatus and Timer1: PlayOn stops the timer, and PlayOff starts it.
Partial Public Class frm20Pics
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With the big-picture panel open, this closes it. It shows a wait banner and resets bigX to
    ''' 1. It stops the timer, reloads the current set, and forces the paused state (PlayOn) if it
    ''' was running. Otherwise it clears an active picture lock. DoEvents lets the banner paint
    ''' before the slower LoadsetPic work blocks the UI thread.
    ''' </summary>
    Private Sub BtnRelease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRelease.Click
        If PnlBigPic.Visible = True Then
            If aLang = "Heb" Then
                LblWait.Text = "בודק מצב תמונות"
            End If
            If aLang = "Eng" Then
                LblWait.Text = "Checking pictures state"
            End If
            LblWait.Visible = True
            TlpWait.Visible = True
            ' Without this pump, the wait label would not repaint until the whole handler had
            ' returned.
            Application.DoEvents()
            bigX = 1
            Timer1.Enabled = False
            ShowPicLblCount()
            LoadsetPic()
            ' A runStatus of False means the slideshow timer was running. PlayOn stops it and
            ' relabels the button before the panel hides.
            If runStatus = False Then
                PlayOn()
                runStatus = True
            End If
            GetScreenshot.Enabled = False
            HideBigPic()
            TlpWait.Visible = False
        Else
            ' The unlock branch runs only when a lock is active. afterLoad is raised and the save
            ' button is hidden before LockOff is called.
            If picLock = True Then
                afterLoad = True
                BtnPicUpdate.Visible = False
                picLock = False
                LockOff()
            End If
        End If
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub
    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPicDate.Click

    End Sub
    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPicPeriod.Click

    End Sub
    Private Sub LblPicTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPicTitle.Click

    End Sub
    Private Sub TlpPicInfo_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpPicInfo.Paint

    End Sub
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSubject2.Click

    End Sub
    ''' <summary>
    ''' The same pattern holds everywhere in this file: msgStr or a label is set only for "Heb" and
    ''' "Eng". For any other aLang value, the previous text stays.
    ''' </summary>
    Private Sub NoLicenseMessage()
        If aLang = "Heb" Then
            msgStr = "אין לך רישיון לעריכה"
        End If
        If aLang = "Eng" Then
            msgStr = "You Dont Have Edit License"
        End If
        messageOn20Pics()
    End Sub
    ''' <summary>
    ''' Saves the edited info of the current picture. The steps are a license gate, an optional
    ''' reset of the default-picture flag, collection of the fields into the p_ shared fields, a
    ''' locked call to UpdateEditPicInfo, a status message, and finally a refresh of the in-memory
    ''' arrays.
    ''' </summary>
    Private Sub BtnPicUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPicUpdate.Click
        ' Only the license values "yeEdit" and "full" may save. Any other value shows the
        ' no-license message and leaves the save button visible.
        If licenseStatus = "yeEdit" Or licenseStatus = "full" Then

        Else
            NoLicenseMessage()
            Exit Sub
        End If
        If defPicChanged = True Then
            defPicChanged = False
            ' sqlStr is chosen by which picture set is shown, and it is set just before
            ' RemoveDefPic runs. ShowZogPic filters zogid by m_StrFamId. If FormFocus20PicsShow
            ' matches none of the three values, sqlStr keeps whatever value it held before.
            If FormFocus20PicsShow = "ShowUserPic" Then
                sqlStr = "SELECT * FROM tbl_pic where userid = " & u_StrUserId
            End If
            If FormFocus20PicsShow = "ShowFamilyPic" Then
                sqlStr = "SELECT * FROM tbl_pic where famid = " & m_StrFamId
            End If
            If FormFocus20PicsShow = "ShowZogPic" Then
                sqlStr = "SELECT * FROM tbl_pic where zogid = " & m_StrFamId
            End If
            Call RemoveDefPic()
        End If

        p_StrPicId = lblPicId.Text
        ' CheckState converts to its enum number: 0 for unchecked, 1 for checked, 2 for
        ' indeterminate.
        p_StrPicDef = ChkPicDef.CheckState
        p_StrPicTitle = TxtPicTitle.Text
        p_StrPicDescribe = TxtPicDescribe.Text
        p_StrPicPeriod = TxtPicPeriod.Text
        p_StrPicAge = TxtPicAge.Text
        ' CheckDatesWith00 reads both shared inputs. p_StrPicDate and p_StrDSize are replaced only
        ' when it reports that an update is needed. Otherwise p_StrPicDate keeps its earlier
        ' value, and that value is tested by IsDate below.
        CheckDatesWith00DateOnStr = TxtPicDate.Text
        CheckDatesWith00DateOnTxt = TxtPicDate.Text
        CheckDatesWith00()
        If CheckDatesWith00DateNeedUpdate = True Then
            p_StrDSize = u_StrDSizeS
            p_StrPicDate = DateCultureStrDate
        End If

        ' The three lookups share SubTextCheck and SubNumCheck, so each result must be copied out
        ' before the next text is set. An empty combo is stored as category -1.
        SubTextCheck = CmbCategory1.Text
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

        ' The eight p_Lock flags are raised only for the span of UpdateEditPicInfo, and lowered
        ' right after it.
        LockPicLike()
        UpdateEditPicInfo()
        LockPicLikeRelease()
        ' Three outcomes are possible. A valid date shows "saved". The empty mask text "  /  /"
        ' shows nothing. Any other text shows "not saved". In the last case the remaining fields
        ' have still gone through UpdateEditPicInfo.
        If IsDate(p_StrPicDate) Then
            If aLang = "Heb" Then
                lblMessage.Text = "המידע נשמר"
            End If
            If aLang = "Eng" Then
                lblMessage.Text = "Information Saved"
            End If
            ' The interval is not reset here, so the flash uses the current tmrMessage interval.
            ' That is 100 ms after a previous tmrMessageStop.
            tmrMessage.Enabled = True
        Else
            If p_StrPicDate <> "  /  /" Then
                If aLang = "Heb" Then
                    lblMessage.Text = "תאריך לא נכון ולא נשמר"
                End If
                If aLang = "Eng" Then
                    lblMessage.Text = "Date Incorrect and not Saved"
                End If
                tmrMessage.Enabled = True
            Else
            End If
        End If
        PicInfoChanged = True
        BtnPicUpdate.Visible = False
        ' The form's arrays are refreshed from the controls, so that moving to another picture and
        ' back shows the saved values without a reload.
        updateFrm20PicInfo()
    End Sub
    ''' <summary>
    ''' Raises every per-field lock flag at once. LockPicLikeRelease is its exact counterpart, and
    ''' the two must stay paired around the update call.
    ''' </summary>
    Private Sub LockPicLike()

        p_LockTitle = True
        p_LockDescribe = True
        p_LockDate = True
        p_LockAge = True
        p_LockPeriod = True
        p_LockSubject1 = True
        p_LockSubject2 = True
        p_LockSubject3 = True
    End Sub
    Private Sub LockPicLikeRelease()

        p_LockTitle = False
        p_LockDescribe = False
        p_LockDate = False
        p_LockAge = False
        p_LockPeriod = False
        p_LockSubject1 = False
        p_LockSubject2 = False
        p_LockSubject3 = False
    End Sub
    Private Sub updateFrm20PicInfo()
        Dim ix As Integer

        ' Index 0 is never touched. A checked ChkPicDef leaves only iPicNum holding 1.
        If ChkPicDef.Checked Then
            For ix = 1 To Fam20MaxPic
                defpic(ix) = "0"
            Next
        End If
        ' iPicNum indexes the current picture, and the checkbox decides its flag even when
        ' unchecked. The title, description, period and age arrays take the raw text.
        defpic(iPicNum) = IIf(ChkPicDef.Checked, "1", "0")
        pictitle(iPicNum) = TxtPicTitle.Text
        picdescribe(iPicNum) = TxtPicDescribe.Text
        ' The literal 11/11/1111 in the date box is kept as an empty date in picdate. Any other
        ' text, including an unfilled mask, is copied as is.
        If TxtPicDate.Text = "11/11/1111" Then
            picdate(iPicNum) = ""
        Else
            picdate(iPicNum) = TxtPicDate.Text
        End If
        picperiod(iPicNum) = TxtPicPeriod.Text
        userage(iPicNum) = TxtPicAge.Text
    End Sub

    Private Sub BtnCopyPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopyPic.Click

    End Sub
    Private Sub LblCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCount.Click

    End Sub
    ''' <summary>
    ''' Toggles the slideshow. runStatus False leads to PlayOn, which stops Timer1 and sets
    ''' runStatus True. runStatus True leads to PlayOff, which starts Timer1 and sets runStatus
    ''' False.
    ''' </summary>
    Private Sub BtnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRun.Click
        If runStatus = False Then
            PlayOn()
            runStatus = True
        Else
            If runStatus = True Then
                PlayOff()
                runStatus = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Puts the form into the paused state. The info fields become editable, and the button reads
    ''' "Play" and gets the play icon when FB_Play.png exists under FBIconPath.
    ''' </summary>
    Private Sub PlayOn()
        EnablePicInfoTxt()
        If aLang = "Heb" Then
            BtnRun.Text = "הרץ"
        End If
        If aLang = "Eng" Then
            BtnRun.Text = "Play"
        End If
        findIfIconExistStr = FBIconPath & "\FB_Play.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then
            ' Image.FromFile keeps the file open for as long as the image is alive.
            BtnRun.BackgroundImage = Image.FromFile(findIfIconExistStr)
            BtnRun.BackgroundImageLayout = ImageLayout.Zoom
        End If
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Starts the slideshow. The info fields are disabled, the button becomes "Stop", and Timer1
    ''' ticks every CmbTime seconds.
    ''' </summary>
    Private Sub PlayOff()
        DisablePicInfoTxt()
        If aLang = "Heb" Then
            BtnRun.Text = "עצור"
        End If
        If aLang = "Eng" Then
            BtnRun.Text = "Stop"
        End If
        findIfIconExistStr = FBIconPath & "\FB_Stop.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then
            BtnRun.BackgroundImage = Image.FromFile(findIfIconExistStr)
            BtnRun.BackgroundImageLayout = ImageLayout.Zoom
        End If
        ' CmbTime.Text is converted implicitly to a number, so it must hold a numeric string. For
        ' example, "5" gives an interval of 5000 ms.
        Timer1.Interval = CmbTime.Text * 1000
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Each MouseMove and MouseLeave pair below works the same way. The form cursor becomes a hand
    ''' while the pointer is over the button, and returns to an arrow when it leaves.
    ''' </summary>
    Private Sub BtnRun_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRun.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub BtnRun_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnRun.MouseMove
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub BtnHome_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHome.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub BtnHome_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnHome.MouseMove
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub BtnBack_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBack.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub BtnBack_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnBack.MouseMove
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub BtnForward_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnForward.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub BtnForward_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnForward.MouseMove
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub BtnRelease_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRelease.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub BtnRelease_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnRelease.MouseMove
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
    ''' <summary>
    ''' Shrinks the big picture to 95% and keeps its centre fixed. The width test runs before
    ''' resizing, so the click that disables the button still shrinks the picture once more.
    ''' </summary>
    Private Sub BtnSmaller_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSmaller.Click
        If PicBig.Width < 100 Then
            BtnSmaller.Enabled = False
        Else
        End If
        BtnBigger.Enabled = True
        Dim wx, Hx As Integer
        Dim newY As Integer
        Dim newX As Integer
        Dim moveX As Integer
        Dim moveY As Integer
        wx = PicBig.Width
        Hx = PicBig.Height
        ' newY holds the new width and newX the new height. The "/" gives a Double, which is
        ' rounded when it is stored in an Integer. For example, width 400 gives 380, moveX =
        ' (380-400)/2 = -10, and Left moves right by 10.
        newY = PicBig.Width * 95 / 100
        newX = PicBig.Height * 95 / 100
        moveX = (newY - wx) / 2
        moveY = (newX - Hx) / 2
        PicBig.Size = New System.Drawing.Size(newY, newX)
        PicBig.Location = New System.Drawing.Point(PicBig.Left - moveX, PicBig.Top - moveY)
        ' Undocking is needed because a docked control would ignore the explicit size and location
        ' just set.
        PicBig.Dock = System.Windows.Forms.DockStyle.None

    End Sub
    Private Sub BtnSmaller_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSmaller.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub BtnSmaller_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnSmaller.MouseMove
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
    ''' <summary>
    ''' Grows the big picture to 105% around its centre. For example, width 400 gives 420, moveX =
    ''' 10, and Left moves left by 10. Past a width of 10000, the button is disabled after this
    ''' final step.
    ''' </summary>
    Private Sub BtnBigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBigger.Click
        If PicBig.Width > 10000 Then
            BtnBigger.Enabled = False
        Else
        End If
        BtnSmaller.Enabled = True
        Dim wx, Hx As Integer
        Dim newY As Integer
        Dim newX As Integer
        Dim moveX As Integer
        Dim moveY As Integer
        wx = PicBig.Width
        Hx = PicBig.Height
        newY = PicBig.Width * 105 / 100
        newX = PicBig.Height * 105 / 100
        moveX = (newY - wx) / 2
        moveY = (newX - Hx) / 2
        PicBig.Size = New System.Drawing.Size(newY, newX)
        PicBig.Location = New System.Drawing.Point(PicBig.Left - moveX, PicBig.Top - moveY)
        PicBig.Dock = System.Windows.Forms.DockStyle.None
    End Sub
    Private Sub BtnBigger_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBigger.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub BtnBigger_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnBigger.MouseMove
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub BtnPicUpdate_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPicUpdate.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub BtnPicUpdate_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnPicUpdate.MouseMove
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub BtnCopyPics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Shows the default loader form as a modal dialog. "And" binds tighter than "Or", so
    ''' right-to-left applies for "Heb", or for "Eng" when aLangRtl is set.
    ''' </summary>
    Private Sub frmLoaderShow()
        Dim ALoader As loader = My.Forms.loader

        If aLang = "Heb" Or aLang = "Eng" And aLangRtl Then
            ALoader.RightToLeft = Windows.Forms.RightToLeft.Yes
        Else
            ALoader.RightToLeft = Windows.Forms.RightToLeft.No
        End If
        ALoader.ShowDialog()
        ' Clearing the local variable does not dispose My.Forms.loader. The default instance stays
        ' available for the next call.
        ALoader = Nothing
    End Sub
    Private Sub BtnCopyPics_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub BtnCopyPics_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
    ''' <summary>
    ''' Opens the copy menu below the button, unless the big-picture panel covers the form. The two
    ''' "original" copy buttons are enabled only when CopyPicBackup holds the string "True".
    ''' </summary>
    Private Sub BtnCopyPic_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopyPic.MouseEnter
        If PnlBigPic.Visible = True Then
            Exit Sub
        End If
        If CopyPicBackup = "True" Then
            BtnCopyAllPicsOriginal.Enabled = True
            BtnCopy1PicOriginal.Enabled = True
        Else
            BtnCopyAllPicsOriginal.Enabled = False
            BtnCopy1PicOriginal.Enabled = False
        End If
        TlpCopyPic.Visible = True
        If aLang = "Heb" Then
            ' In Hebrew layout, the menu is placed three button widths in from the right edge.
            ' Otherwise it is offset from the button by two thirds of its Left. For example, Left
            ' 90 gives 90 + 60 = 150.
            TlpCopyPic.Left = Me.Width - (BtnCopyPic.Width * 3)
            TlpCopyPic.Top = BtnCopyPic.Height
        Else
            TlpCopyPic.Left = BtnCopyPic.Left + ((BtnCopyPic.Left * 2) / 3)
            TlpCopyPic.Top = BtnCopyPic.Height
        End If
        ' Hiding the export menu keeps only one of the two pop-up menus visible at a time.
        TlpPp.Visible = False
    End Sub
    Private Sub BtnCopyPic_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopyPic.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub BtnCopyPic_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnCopyPic.MouseMove
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub BtnExportPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportPP.Click

    End Sub
    ''' <summary>
    ''' Works like the copy menu. Here the left-to-right offset uses the button width, so Left 90
    ''' with Width 60 gives 130. In Hebrew layout, the menu sits two widths in from the right.
    ''' </summary>
    Private Sub BtnExportPP_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExportPP.MouseEnter
        If PnlBigPic.Visible = True Then
            Exit Sub
        End If
        TlpPp.Visible = True
        If aLang = "Heb" Then
            TlpPp.Left = Me.Width - (BtnExportPP.Width * 2)
            TlpPp.Top = BtnExportPP.Height
        Else
            TlpPp.Left = BtnExportPP.Left + ((BtnExportPP.Width * 2) / 3)
            TlpPp.Top = BtnExportPP.Height
        End If
        TlpCopyPic.Visible = False
    End Sub
    Private Sub BtnExportPP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExportPP.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub BtnExportPP_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnExportPP.MouseMove
        Me.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
    Private Sub PnlBigPic_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlBigPic.Paint

    End Sub
    ''' <summary>
    ''' Every key press in an info box, arrows included, goes through updatePicInfo. Any key
    ''' therefore reveals the save button, or shows the read-only message.
    ''' </summary>
    Private Sub TxtPicDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPicDate.KeyDown
        updatePicInfo()
    End Sub
    Private Sub TxtPicDate_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles TxtPicDate.MaskInputRejected

    End Sub
    ''' <summary>
    ''' The combo's zero-based index becomes a one-based set number. For example, with
    ''' pic20SetMaxCount 3, index 2 gives set 3, so Forward is disabled and Back is enabled. With no
    ''' selection (-1), the count is 0 and Back is disabled.
    ''' </summary>
    Private Sub Cmb20_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb20.SelectedIndexChanged
        pic20SetCount = Cmb20.SelectedIndex + 1
        If pic20SetCount < pic20SetMaxCount Then
            BtnForward.Enabled = True
        Else
            BtnForward.Enabled = False
        End If
        If pic20SetCount <= 1 Then
            BtnBack.Enabled = False
        Else
            BtnBack.Enabled = True
        End If
        LoadsetPic()
    End Sub
    Private Sub TxtPicTitle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPicTitle.KeyDown
        updatePicInfo()
    End Sub
    Private Sub TxtPicTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPicTitle.TextChanged

    End Sub
    ''' <summary>
    ''' Gate for all edits. In read-only mode it only flashes a message, and the save button stays
    ''' as it was. Otherwise the save button appears.
    ''' </summary>
    Private Sub updatePicInfo()
        If DBWrite = False Then
            If aLang = "Heb" Then
                msgStr = "התוכנה במצב קריאה בלבד"
            End If
            If aLang = "Eng" Then
                msgStr = "Application In Read Only Mode"
            End If
            messageOn20Pics()
            Exit Sub
        End If
        BtnPicUpdate.Visible = True
    End Sub
    ''' <summary>
    ''' Callers set msgStr first. The interval is set to 1000 ms and snia is reset, so the text then
    ''' flashes for about eleven seconds before tmrMessage_Tick clears it.
    ''' </summary>
    Public Sub messageOn20Pics()
        tmrMessage.Interval = 1000
        tmrMessage.Enabled = True
        snia = 0
        lblMessage.Text = msgStr
    End Sub
    Private Sub TxtPicDescribe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPicDescribe.KeyDown
        updatePicInfo()
    End Sub
    Private Sub TxtPicDescribe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPicDescribe.TextChanged

    End Sub
    Private Sub TxtPicPeriod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPicPeriod.KeyDown
        updatePicInfo()
    End Sub
    Private Sub TxtPicPeriod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPicPeriod.TextChanged

    End Sub
    Private Sub TxtPicAge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPicAge.KeyDown
        updatePicInfo()
    End Sub
    Private Sub TxtPicAge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPicAge.TextChanged

    End Sub

    Private Sub CmbCategory1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCategory1.KeyUp

    End Sub
    Private Sub CmbCategory1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCategory1.Leave

    End Sub
    Private Sub CmbCategory1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCategory1.LostFocus

    End Sub
    Private Sub CmbCategory1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCategory1.MouseLeave

    End Sub
    Private Sub CmbCategory1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbCategory1.MouseMove

    End Sub
    Private Sub CmbCategory1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbCategory1.MouseUp
    End Sub

    ''' <summary>
    ''' The equality test makes the handler a no-op when the combo already shows the stored subject.
    ''' This includes the case where ShowTextCategory sets Text and that changes the selection.
    ''' </summary>
    Private Sub CmbCategory1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCategory1.SelectedIndexChanged
        If userSubject1(iPicNum) = CmbCategory1.Text Then
            Exit Sub
        End If
        updatePicInfo()

        ' The new text is stored before ChangeAddSubject runs. tmrCmbChange then rewrites all
        ' three combos from the arrays on its next tick.
        userSubject1(iPicNum) = CmbCategory1.Text
        ChangeAddSubject()
        tmrCmbChange.Enabled = True
    End Sub
    ''' <summary>
    ''' Restores the three category combos from the arrays for the current picture. It is driven by
    ''' the one-shot tmrCmbChange.
    ''' </summary>
    Private Sub ShowTextCategory()
        CmbCategory1.Text = userSubject1(iPicNum)
        CmbCategory2.Text = userSubject2(iPicNum)
        CmbCategory3.Text = userSubject3(iPicNum)
    End Sub
    Private Sub CmbCategory2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbCategory2.MouseMove

    End Sub
    Private Sub CmbCategory2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCategory2.SelectedIndexChanged
        If userSubject2(iPicNum) = CmbCategory2.Text Then
            Exit Sub
        End If
        updatePicInfo()

        userSubject2(iPicNum) = CmbCategory2.Text
        ChangeAddSubject()
        tmrCmbChange.Enabled = True

    End Sub
    Private Sub CmbCategory3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbCategory3.MouseMove

    End Sub
    Private Sub CmbCategory3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCategory3.SelectedIndexChanged
        If userSubject3(iPicNum) = CmbCategory3.Text Then
            Exit Sub
        End If
        updatePicInfo()

        userSubject3(iPicNum) = CmbCategory3.Text
        ChangeAddSubject()
        tmrCmbChange.Enabled = True
    End Sub
    Private Sub ChkPicDef_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPicDef.CheckedChanged

    End Sub
    ''' <summary>
    ''' Click marks the default-picture flag as changed. Only then does BtnPicUpdate_Click clear the
    ''' old default through RemoveDefPic.
    ''' </summary>
    Private Sub ChkPicDef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkPicDef.Click
        defPicChanged = True
        updatePicInfo()
    End Sub
    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

    End Sub
    Private Sub LblPicNameText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPicNameText.Click

    End Sub
    ''' <summary>
    ''' Advances the slideshow once per interval while PlayOff has the timer enabled.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ShowNextBigPic()
    End Sub
    ''' <summary>
    ''' Picking a time starts the slideshow at once, with the new interval, and makes the run button
    ''' visible.
    ''' </summary>
    Private Sub CmbTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTime.SelectedIndexChanged
        BtnRun.Visible = True
        PlayOff()
    End Sub
    ''' <summary>
    ''' Resets the message state. The interval drops to 100 ms, and later flashes started without
    ''' messageOn20Pics run at that rate.
    ''' </summary>
    Private Sub tmrMessageStop()
        lblMessage.Text = ""
        snia = 0
        tmrMessage.Interval = 100
        tmrMessage.Enabled = False
    End Sub
    ''' <summary>
    ''' snia counts the ticks. Odd ticks 1 to 9 paint the text aqua, and even ticks 2 to 10 paint it
    ''' black. On tick 11 tmrMessageStop clears the text and resets snia to 0, so none of the colour
    ''' tests match.
    ''' </summary>
    Private Sub tmrMessage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMessage.Tick
        snia = snia + 1
        If snia >= 11 Then
            tmrMessageStop()
        End If
        If snia = 1 Then lblMessage.ForeColor = Color.Aqua
        If snia = 2 Then lblMessage.ForeColor = Color.Black
        If snia = 3 Then lblMessage.ForeColor = Color.Aqua
        If snia = 4 Then lblMessage.ForeColor = Color.Black
        If snia = 5 Then lblMessage.ForeColor = Color.Aqua
        If snia = 6 Then lblMessage.ForeColor = Color.Black
        If snia = 7 Then lblMessage.ForeColor = Color.Aqua
        If snia = 8 Then lblMessage.ForeColor = Color.Black
        If snia = 9 Then lblMessage.ForeColor = Color.Aqua
        If snia = 10 Then lblMessage.ForeColor = Color.Black
    End Sub
    Private Sub lblPicId_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPicId.Click

    End Sub
    Private Sub LblPicDescribe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPicDescribe.Click

    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSubject1.Click

    End Sub
    Private Sub lblSubject3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSubject3.Click

    End Sub

    ''' <summary>
    ''' The colour scheme is reapplied on every repaint unless ColorSelectInt is 0.
    ''' </summary>
    Private Sub frm20Pics_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If ColorSelectInt <> 0 Then
            setColor()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the big-picture panel covering the picture grid exactly, anchored at the form's
    ''' origin.
    ''' </summary>
    Private Sub frm20Pics_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        PnlBigPic.Size = New Size(Tbl20.Width, Tbl20.Height)
        PnlBigPic.Location = New Point(0, 0)
    End Sub


    Private Sub frm20Pics_ResizeBegin(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin

    End Sub

    Private Sub frm20Pics_ResizeEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub CmbCategory2_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCategory2.SelectionChangeCommitted

    End Sub
    Private Sub CmbCategory1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCategory1.SelectedValueChanged

    End Sub
    Private Sub CmbCategory1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCategory1.SelectionChangeCommitted

    End Sub
    Private Sub CmbCategory1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCategory1.TextChanged

    End Sub
    ''' <summary>
    ''' Runs once. It refreshes the combos, then disables itself, so the refresh happens after the
    ''' selection event has finished.
    ''' </summary>
    Private Sub tmrCmbChange_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCmbChange.Tick
        ShowTextCategory()
        tmrCmbChange.Enabled = False
    End Sub
    Private Sub lblMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMessage.Click

    End Sub
    Private Sub BtnExportPPAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
