' Routes clicks from the per-slot buttons, whose names end in a slot number 1 to 24, to the
' family, picture and member-information editor forms, and handles the screenshot, the blinking
' top message and the timer switches around them. Each handler finds its slot by rebuilding the
' button name, copies that slot's entries from the shared m_StrUsers arrays into the FamUser*Edit
' globals, sets a mode string, then calls the matching show routine, which reads those globals.
' The click handlers first call HandlerCheck and InAMiddelOfPicSave and return if HandlerUse is
' False or BtnSaveDragPic is visible. tmrMessage and tmrShowEvents hand control to each other, so
' one is off while the other runs.
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    Dim d As Integer


    ''' <summary>
    ''' Chooses one of three modes for frmFamily from the clicked slot. A caption of "Remove Link"
    ''' in either language gives DelLinkFamily, a slot with no loaded family id gives AddFamily or
    ''' AddFamilyMin, and any other slot gives EditFamily. frmFamilyShow is then called once for the
    ''' matching button.
    ''' </summary>
    Private Sub HandleDynamicButtonAddFamClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim pressButton As Button = DirectCast(sender, Button)
        Dim i As Integer

        HandlerCheck()

        If HandlerUse = False Then Exit Sub

        ' The click is dropped while BtnSaveDragPic is visible, checked after InAMiddelOfPicSave
        ' has run.
        InAMiddelOfPicSave()
        If BtnSaveDragPic.Visible = True Then Exit Sub

        For i = 1 To 24
            If pressButton.Name = "BtnAddFam" & i Then
                ' Both the Hebrew and the English caption are tested, so the removal branch works
                ' in either interface language.
                If pressButton.Text = "הסר קישור" Or pressButton.Text = "Remove Link" Then
                    ' m_StrFamId first points at the loaded family for the first label, then at
                    ' slot i's linked family so loadFamilyInfo fills the m_Str names for the
                    ' second label. It is left pointing at the linked family afterwards.
                    m_StrFamId = loadedFamId ' takif
                    frmFamily.lbl1Fam.Text = TopFatherName & " " & var1Lang & TopMotherName & " " & TopFamilyName
                    m_StrFamId = m_StrUsersLoadFamId(i) ' the same cuple, key to all users
                    loadFamilyInfo()
                    frmFamily.lbl2Fam.Text = m_StrAbaName & " " & m_strLang & m_StrImaName & " " & m_StrFamName
                    FamUserIdEdit = m_StrUsersId(i)
                    FamUserNumEdit = i
                    FamUserMinEdit = m_StrUsersMin(i)


                    ' Each icon is applied only when its file exists; otherwise the button keeps
                    ' whatever image it had. An aLang other than Heb or Eng leaves the captions
                    ' unchanged.
                    findIfIconExistStr = FBIconPath & "\" & "FB_Undo.png"
                    findIfIconExist()
                    If findIfIconExistBoolean = True Then
                        frmFamily.BtnRemoveLinkedFamNO.BackgroundImage = System.Drawing.Image.FromFile(findIfIconExistStr)
                    End If
                    If aLang = "Heb" Then frmFamily.BtnRemoveLinkedFamNO.Text = "בטל"
                    If aLang = "Eng" Then frmFamily.BtnRemoveLinkedFamNO.Text = "Cancel"

                    findIfIconExistStr = FBIconPath & "\" & "FB_Cancel.png"
                    findIfIconExist()
                    If findIfIconExistBoolean = True Then
                        frmFamily.BtnRemoveLinkedFamYes.BackgroundImage = System.Drawing.Image.FromFile(findIfIconExistStr)
                    End If
                    If aLang = "Heb" Then frmFamily.BtnRemoveLinkedFamYes.Text = "הסר"
                    If aLang = "Eng" Then frmFamily.BtnRemoveLinkedFamYes.Text = "Remove"

                    ' frmFamily reads this mode string to decide what its confirm button does.
                    FormFocusFamily = "DelLinkFamily"     ' Check That to press yes the deleete family
                Else ' pressButton.Text <> Hasher cuple       
                    ' A zero load id means the slot has no linked family yet, so this is an add
                    ' rather than an edit.
                    If m_StrUsersLoadFamId(i) = 0 Then ' Not Hasher, Not Taken person = " To ADD !!!   (not loaded cuple == no link today)

                        ' Slots 23 and 24 borrow the member data of slots 21 and 22, while
                        ' FamUserNumEdit keeps the real slot. For example, i = 24 reads index b =
                        ' 22 and forces FamUserMinEdit to 0.
                        If i > 22 Then ' Special case Avika Ema Can not be link before a deleted couple
                            FormFocusFamily = "AddFamily"
                            If i = 23 Then
                                FamUserMinEdit = 1
                                Dim b As Integer = 21
                                FamUserIdEdit = m_StrUsersId(b)
                                FamUserNumEdit = i
                                FamUserNameEdit = m_StrUsersName(b)
                                FamUserDateEdit = m_StrUsersDate(b)
                                FamUserDateEditLong = m_StrUsersDateLong(b)
                                FamUserFamilyNameEdit = m_StrFamName

                            End If
                            If i = 24 Then
                                FamUserMinEdit = 0
                                Dim b As Integer = 22
                                FamUserIdEdit = m_StrUsersId(b)
                                FamUserNumEdit = i
                                FamUserNameEdit = m_StrUsersName(b)
                                FamUserDateEdit = m_StrUsersDate(b)
                                FamUserDateEditLong = m_StrUsersDateLong(b)
                                FamUserFamilyNameEdit = m_StrFamName

                            End If
                            ' Jumping past the generic block keeps the borrowed values from being
                            ' overwritten by reads at index 23 or 24.
                            GoTo EndHigh24
                        End If


                        ' For example, if slot 5 has m_StrUsersMin(5) = 3, it gets AddFamilyMin
                        ' with FamUserMinEdit forced to 2. Slots below 21 with a value of 1 or
                        ' less keep their stored value, and slots 21 and 22 always get 1 and 0.
                        If m_StrUsersMin(i) > 1 And i < 21 Then
                            FormFocusFamily = "AddFamilyMin"
                            FamUserMinEdit = 2
                        Else
                            FormFocusFamily = "AddFamily"
                            If i < 21 Then
                                FamUserMinEdit = m_StrUsersMin(i)
                            End If
                            If i = 21 Then
                                FamUserMinEdit = 1
                            End If
                            If i = 22 Then
                                FamUserMinEdit = 0
                            End If
                        End If
                        FamUserIdEdit = m_StrUsersId(i)
                        FamUserNumEdit = i
                        FamUserNameEdit = m_StrUsersName(i)
                        FamUserDateEdit = m_StrUsersDate(i)
                        FamUserDateEditLong = m_StrUsersDateLong(i)
                        FamUserFamilyNameEdit = m_StrFamName

EndHigh24:

                    Else ' Edit Family User
                        ' Edit mode sets only the slot and the mode; the other FamUser*Edit
                        ' globals keep their earlier values.
                        FamUserNumEdit = i
                        FormFocusFamily = "EditFamily"

                    End If

                End If

                frmFamilyShow()

            End If
        Next
    End Sub
    ''' <summary>
    ''' Only slots 1 to 22 are matched, so BtnAddPic23 and BtnAddPic24 do nothing here. The frmTop
    ''' timers are stopped before the slot data is copied and the picture editor opens in "User"
    ''' mode with the member's name in its caption.
    ''' </summary>
    Private Sub HandleDynamicButtonAddPicClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim pressButton As Button = DirectCast(sender, Button)
        Dim i As Integer
        HandlerCheck()

        If HandlerUse = False Then Exit Sub

        InAMiddelOfPicSave()
        If BtnSaveDragPic.Visible = True Then Exit Sub

        For i = 1 To 22 ' avika with two click loop problem
            If pressButton.Name = "BtnAddPic" & i Then
                TmrActionDisable()
                FamUserMinEdit = m_StrUsersMin(i)
                FamUserIdEdit = m_StrUsersId(i)
                FamUserNumEdit = i
                FamUserNameEdit = m_StrUsersName(i)
                FamUserDateEdit = m_StrUsersDate(i)
                FamUserDateEditLong = m_StrUsersDateLong(i)
                FamUserFamilyNameEdit = m_StrFamName


                EditPicForm = "User"
                If aLang = "Heb" Then frmEditPic.Text = "עריכה והוספה תמונות של " & FamUserNameEdit & " " & FamUserFamilyNameEdit
                If aLang = "Eng" Then frmEditPic.Text = "Edit and Add Pictures to " & FamUserNameEdit & " " & FamUserFamilyNameEdit
                frmEditPicShow()
            End If
        Next

        ' End of avika with two click loop correction
    End Sub
    ''' <summary>
    ''' Opens the same picture editor in "Zog" mode, with ShowLoaderString appended to the caption.
    ''' </summary>
    Private Sub BtnZogAddPic_MouseClick()
        EditPicForm = "Zog"
        If aLang = "Heb" Then frmEditPic.Text = "עריכה והוספה תמונות של בני הזוג " & ShowLoaderString
        If aLang = "Eng" Then frmEditPic.Text = "Edit and Add Pictures of the Couple " & ShowLoaderString
        frmEditPicShow()
    End Sub
    Private Sub BtnZogAddPic_MouseMove()
        BtnZogAddPic.Cursor = Cursors.Hand
    End Sub
    ''' <summary>
    ''' Resets the TopActionSnia counter and stops the action, family-picture and events timers,
    ''' then calls TmrFamilyPicFalse.
    ''' </summary>
    Private Sub TmrActionDisable()
        TopActionSnia = 0
        TmrFrmTopAction.Enabled = False
        tmrFamilyPic.Enabled = False
        tmrShowEvents.Enabled = False
        TmrFamilyPicFalse()
    End Sub
    ''' <summary>
    ''' Zeroes the family ids and counts, resets the video, history and family-picture state,
    ''' disables the action controls, and removes any TlpOne0 to TlpOne3 tables added to PnlSet.
    ''' </summary>
    Public Sub ResetAllFamInf()   '  Used In Search Load Reset not in Family Search not for Creating Family

        m_StrFamId = 0
        loadedFamId = 0
        m_StrChildNum = 0
        cFamNum = 0

        ResetVideo()
        ResetHis()
        ResetFamilyPic()
        ResetFamilyPicInfo()
        StopAllFrmTopAction()

        BtnShow.Visible = False
        PnlAction.Enabled = False
        PnlApps.Enabled = False
        PnlApps2.Enabled = False
        CmbDatesShow.Enabled = False
        CmbSetView.Enabled = False

        Dim i As Integer
        For i = 0 To 3
            If PnlSet.Controls.ContainsKey("TlpOne" & i) = True Then
                PnlSet.Controls.RemoveByKey("TlpOne" & i)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Acts only while Status is "Show". The global message flag is cleared before messageOnTop
    ''' runs, so a pending message is shown once.
    ''' </summary>
    Public Sub TmrActionEnable()
        If Status = "Show" Then
            TopActionSnia = 0
            TmrFrmTopAction.Enabled = True
            tmrShowEvents.Enabled = True

            If GolbalStrMessageSet = True Then
                GolbalStrMessageSet = False
                GolbalStrMessageSet = False
                If aLang = "Heb" Then msgStr = GolbalStrMessage
                If aLang = "Eng" Then msgStr = GolbalStrMessage
                messageOnTop()
            End If
        End If
    End Sub
    ''' <summary>
    ''' For slots 1 to 22, passes the member id, slot, linked family id and default picture name to
    ''' the user-information form in EditUserInfo mode.
    ''' </summary>
    Private Sub HandleDynamicButtonAddInfClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim pressButton As Button = DirectCast(sender, Button)
        Dim i As Integer

        HandlerCheck()

        If HandlerUse = False Then Exit Sub

        InAMiddelOfPicSave()
        If BtnSaveDragPic.Visible = True Then Exit Sub

        For i = 1 To 22
            If pressButton.Name = "BtnAddInf" & i Then
                Dim UserInf As FamilyBookPro.FrmUserInf = My.Forms.FrmUserInf

                FamUserIdEdit = m_StrUsersId(i)
                FamUserNumEdit = i
                FamUserLoadFamIdEdit = m_StrUsersLoadFamId(i)
                FamUserPicEdit = m_StrUsersPicDefName(i)
                FormFocusUserInfShow = "EditUserInfo"
                frmUserInfShow()
                UserInf = Nothing

            End If
        Next
    End Sub

    Private Sub HandleDynamicButtonPicClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim pressButton As Button = DirectCast(sender, Button)

    End Sub
    Private Sub HandleDynamicPicPicMouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
    End Sub
    Private Sub HandleDynamicPicPicMouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
    End Sub

    Private Sub BtnShowUsersList_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub dtgUsers_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' End stops the process at once without raising the forms' closing events.
    ''' </summary>
    Private Sub BtnEnd_Click(sender As Object, e As EventArgs)
        End

    End Sub

    Private Sub BtnShowFamilyList_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Any mouse movement over the form restores the arrow cursor and hides TlpAbout.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Me.Cursor = Cursors.Arrow
        TlpAbout.Visible = False
    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Pic_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs)

    End Sub
    Private Sub opnfiles_Disposed(sender As Object, e As EventArgs) Handles opnfiles.Disposed

    End Sub
    ''' <summary>
    ''' ResizeAndSavePic reads the shared p_StrPicFullPath, so it is set and processed once per
    ''' selected file, in the dialog's order.
    ''' </summary>
    Private Sub opnfiles_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles opnfiles.FileOk

        Dim values As Integer
        Dim arvu As String
        For Each arvu In opnfiles.FileNames
            values = values + 1      'see how many of file 
            p_StrPicFullPath = arvu

            ResizeAndSavePic()

        Next
    End Sub
    Private Sub Pic_MouseUp(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PictSpace4_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PBSized_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtTextSize_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtUserLblSize_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Opens Frmlist in family-search mode with a caption in the current language.
    ''' </summary>
    Private Sub BtnShowFamilyList_Click_1(sender As Object, e As EventArgs)
        FormFocusList = "ShowFamilyList"
        With Frmlist
            If aLang = "Heb" Then .Text = "חיפוש משפחה"
            If aLang = "Eng" Then .Text = "Search a Family"
            frmListShow()
        End With
    End Sub
    Private Sub BtnEnd_Click_1(sender As Object, e As EventArgs)
        End
    End Sub
    ''' <summary>
    ''' Opens the same list form in member-search mode.
    ''' </summary>
    Private Sub BtnShowUsersList_Click_1(sender As Object, e As EventArgs)
        FormFocusList = "ShowUsersList"
        With Frmlist
            If aLang = "Heb" Then .Text = "חיפוש בן משפחה"
            If aLang = "Eng" Then .Text = "Search for a Relative"
            frmListShow()
        End With
    End Sub
    Private Sub BtnAddPic_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub BtnSaveDragPic_Click_1(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' cFamNum is raised before ao is called.
    ''' </summary>
    Private Sub Butt_Click(sender As Object, e As EventArgs)
        cFamNum = cFamNum + 1
        ao()
    End Sub
    Private Sub Button1_Click_4(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Renders the control into a new bitmap of its own size; the caller owns the bitmap and must
    ''' dispose it.
    ''' </summary>
    Private Function GetControlImage(ByVal ctl As Control) As Bitmap
        Dim result As New Bitmap(ctl.Width, ctl.Height)
        ctl.DrawToBitmap(result, New Rectangle(0, 0, ctl.Width, ctl.Height))
        Return result
    End Function
    ''' <summary>
    ''' Needs one of three license states. Edit mode is switched to Show for the capture, and
    ''' overlays and per-slot buttons are hidden first. The screen is then copied to a JPEG in
    ''' FBPrintScreen and opened in the Windows image viewer. Hidden items are shown again and Edit
    ''' mode is restored afterwards.
    ''' </summary>
    Private Sub GetScreenshot_Click(sender As Object, e As EventArgs) Handles GetScreenshot.Click
        tmrMessageStop()
        If licenseStatus <> "yeEdit" And licenseStatus <> "full" And licenseStatus <> "yeView" Then
            NoLicenseMessage()
            Exit Sub
        End If

        Dim Status2 As String = ""
        ' Status2 remembers Edit mode so it can be switched back after the capture.
        If Status = "Edit" Then
            Status2 = "Edit"
            Status = "Show"
            btnShowEdit()
        End If

        Dim cGraphics As Graphics
        PnlHide()

        Dim cPicButUp As Boolean
        ' Each flag records whether its control was visible, so only those controls are shown
        ' again afterwards.
        If BtnPicFam.Visible = True Then
            cPicButUp = True
            BtnPicFam.Visible = False
        End If
        Dim cHistoryButUp As Boolean
        If BtnHistory.Visible = True Then
            cHistoryButUp = True
            BtnHistory.Visible = False
        End If
        Dim cVideoButUp As Boolean
        If BtnVideo.Visible = True Then
            cVideoButUp = True
            BtnVideo.Visible = False
        End If
        Dim cPnlPicFam As Boolean
        If PnlPicFam.Visible = True Then
            cPnlPicFam = True
            PnlPicFam.Visible = False
        End If
        Dim cPnlHis As Boolean
        If PnlHis.Visible = True Then
            cPnlHis = True
            PnlHis.Visible = False
        End If
        Dim cPnlVid As Boolean
        If PnlVid.Visible = True Then
            cPnlVid = True
            PnlVid.Visible = False
        End If
        Dim cMemoButUp As Boolean
        If BtnMemory.Visible = True Then
            cMemoButUp = True
            BtnMemory.Visible = False
        End If
        Dim i As Integer
        ' Buttons 1 to cFamNum and the fixed slots 21 to 24 are hidden, so arrBtnNext and
        ' arrBtnInf must hold controls at those indexes.
        For i = 1 To cFamNum
            arrBtnNext(i).Visible = False
            arrBtnInf(i).Visible = False
        Next
        For i = 21 To 24
            arrBtnNext(i).Visible = False
        Next
        For i = 21 To 22
            arrBtnInf(i).Visible = False
        Next
        ' DoEvents lets the form repaint without the hidden controls before the screen pixels are
        ' copied.
        Application.DoEvents()

        cGraphics = Nothing
        Dim picSi As Bitmap = Nothing
        Try
            Dim bnds As Rectangle = Me.Bounds
            Dim FileLocation As Point = bnds.Location

            picSi = New Bitmap(WReso, HReso - TplTop.Height)

            cGraphics = Graphics.FromImage(picSi)

            ' The destination offset is -1.5 times TplTop.Height, pushing the form's top rows out
            ' of the image. For example, a height of 40 gives y = -60, so the first 60 captured
            ' rows are cut.
            cGraphics.CopyFromScreen(Location, New Point(0, ((TplTop.Height) * -1) * (3 / 2)), New Size(WReso, HReso))

            Dim PrintScreenPic As String
            ' The name has second precision, so two captures within the same second write to the
            ' same file name.
            PrintScreenPic = "FBPs - -" & Format(Now, "ddMMyyyy") & "-" & Format(Now, "HHmmss") & ".jpg"
            Dim PrintScreenLoc As String
            PrintScreenLoc = AppPath + "\" + "FBPrintScreen" + "\" + PrintScreenPic
            ' Bitmap.Save does not map "\" to the system's separator as the file calls do under Mono.
            picSi.Save(PrintScreenLoc.Replace("\", IO.Path.DirectorySeparatorChar))

            ' The saved path goes through ShellPath before it is handed to rundll32's full-screen
            ' image viewer.
            System.Diagnostics.Process.Start("rundll32", "shimgvw.dll,ImageView_Fullscreen " & ShellPath(PrintScreenLoc))


            If aLang = "Heb" Then msgStr = "התמונה נשמרה בתיקיה FBPrintScreen עם קובץ בשם " & PrintScreenPic
            If aLang = "Eng" Then msgStr = "A Picture Saved in Folder FBPrintScreen Named " & PrintScreenPic
            messageOnTop()

        Catch ex As Exception
            ' Any failure is shown in a message box. The Finally block still disposes the graphics
            ' and bitmap, and the controls below are restored either way.
            MsgBox(ex.Message)
        Finally
            If cGraphics IsNot Nothing Then cGraphics.Dispose()
            If picSi IsNot Nothing Then picSi.Dispose()
        End Try

        If cPicButUp = True Then
            BtnPicFam.Visible = True
        End If
        If cHistoryButUp = True Then
            BtnHistory.Visible = True
        End If
        If cVideoButUp = True Then
            BtnVideo.Visible = True
        End If
        If cPnlPicFam = True Then
            PnlPicFam.Visible = True
        End If
        If cPnlHis = True Then
            PnlHis.Visible = True
        End If
        If cPnlVid = True Then
            PnlVid.Visible = True
        End If
        If cMemoButUp = True Then
            BtnMemory.Visible = True
        End If

        ' The per-slot buttons are made visible again without checking how they were before the
        ' capture.
        For i = 1 To cFamNum
            arrBtnNext(i).Visible = True
            arrBtnInf(i).Visible = True
        Next

        For i = 21 To 24
            arrBtnNext(i).Visible = True
        Next
        For i = 21 To 22
            arrBtnInf(i).Visible = True
        Next

        If Status2 = "Edit" Then
            Status = "Edit"
            btnShowEdit()
        End If
    End Sub
    ''' <summary>
    ''' Hides the apps and events panels; the screenshot routine does not show them again.
    ''' </summary>
    Private Sub PnlHide()
        PnlMyFamilyApps.Visible = False
        PnlEvents.Visible = False
    End Sub
    Private Sub Label2_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Clears the message text, BtnEnd's caption and endApprove, resets the blink counter and
    ''' interval, then stops the timer. Events are resumed here when BtnSaveDragPicVis is True,
    ''' since the tick handler leaves them off in that case.
    ''' </summary>
    Private Sub tmrMessageStop()   '' Message remove on top

        BtnEnd.Text = ""

        endApprove = False
        lblMessage.Text = ""
        snia = 0
        tmrMessage.Interval = 100
        tmrMessage.Enabled = False

        If BtnSaveDragPicVis = True Then
            tmrShowEvents.Enabled = True ' come back after BtnSaveDragPicVis -> true = false
        End If
    End Sub
    ''' <summary>
    ''' Each tick increments snia. Odd counts paint the message yellow and even counts black, so
    ''' ticks 1 to 10 make five blinks. On tick 11 tmrMessageStop clears the message and resets snia
    ''' to 0, so no color branch runs; at 100 ms that is about one second of blinking.
    ''' </summary>
    Private Sub tmrMessage_Tick(sender As Object, e As EventArgs) Handles tmrMessage.Tick

        tmrShowEvents.Enabled = False ' 4000 msec in the timer

        If BtnSaveDragPicVis = True Then
            Exit Sub ' no delete message when empty message
        End If

        snia = snia + 1
        If snia >= 11 Then
            tmrMessageStop()
        End If

        ' The font is set again on every tick, keeping the message Tahoma 9 bold.
        lblMessage.Font = New Font("Tahoma", 9, FontStyle.Bold Or FontStyle.Bold)
        If snia = 1 Then
            lblMessage.ForeColor = Color.Yellow
        End If
        If snia = 2 Then
            lblMessage.ForeColor = Color.Black
        End If

        If snia = 3 Then
            lblMessage.ForeColor = Color.Yellow
        End If
        If snia = 4 Then
            lblMessage.ForeColor = Color.Black
        End If
        If snia = 5 Then
            lblMessage.ForeColor = Color.Yellow
        End If
        If snia = 6 Then
            lblMessage.ForeColor = Color.Black
        End If

        If snia = 7 Then
            lblMessage.ForeColor = Color.Yellow
        End If
        If snia = 8 Then
            lblMessage.ForeColor = Color.Black
        End If

        If snia = 9 Then
            lblMessage.ForeColor = Color.Yellow
        End If
        If snia = 10 Then
            lblMessage.ForeColor = Color.Black
        End If
        ''show Events back after a show meesage

        TmrShowEventsEnable()
    End Sub
    ''' <summary>
    ''' The events timer restarts at 4000 ms only when UserDateMonthEventMax(0) is above zero;
    ''' otherwise it stays off.
    ''' </summary>
    Private Sub TmrShowEventsEnable()
        If UserDateMonthEventMax(0) > 0 Then
            tmrShowEvents.Enabled = True
            tmrShowEvents.Interval = 4000
        End If
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs)

    End Sub

End Class
