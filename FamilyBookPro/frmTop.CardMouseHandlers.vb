' Mouse, tooltip and drag-and-drop handlers for the family card view, keyed to controls whose
' names end in a slot number: picture boxes "Pic1".."Pic22", buttons "Btn1".."Btn24" or
' "Btn{n},{row}" in map mode, and the "BtnShowInf"/"BtnAdd…" buttons. Every handler first consults
' HandlerCheck, which sets HandlerUse from FormFocus, and most also bail out on Status, SetSize or
' a pending drag save. Hover builds a large preview panel and tooltip from the per-slot arrays,
' and clicks load another family through loadFamily and then mark the way back with
' ShowFromWhereWeCame. Drops only record the file list and target slot and raise
' BtnSaveDragPicVis, leaving the actual save to a later confirmation. User-facing text goes
' through msgStr and messageOnTop in Hebrew or English according to aLang.
Imports System.Security.Permissions
Imports System.Threading
Imports OleDb

Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

#Region "handle Picture Box"

    ''' <summary>
    ''' Sets the language-specific text in msgStr and shows it through messageOnTop; if aLang is
    ''' neither "Heb" nor "Eng", the previous msgStr is shown again.
    ''' </summary>
    Private Sub Show20PicError()

        If aLang = "Heb" Then
            msgStr = "לא ניתן להציג תמונות במצב עריכה"
        End If

        If aLang = "Eng" Then
            msgStr = "To see Pictures change to Show status"
        End If
        messageOnTop()

    End Sub

    Private Sub newPictureBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick

        ' Runs first so the pending-save warning appears (or the message label is cleared) before
        ' the visibility check below decides whether to continue.
        InAMiddelOfPicSave()

        If BtnSaveDragPic.Visible = True Then Exit Sub

        If SetSize = "Seq" Or SetSize = "Map" Then Exit Sub

        If Status = "Edit" Then
            Show20PicError()
            Exit Sub
        End If

        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        Dim ShowP As Integer
        Dim ShowI As PictureBox = CType(sender, PictureBox)
        ' The Tag holds the slot index that selects the entry in every per-slot array used below.
        ShowP = ShowI.Tag

        ' Only a relative with at least one picture opens the picture viewer; the Fam… fields act
        ' as parameters read by frm20PicsShow, so they must be set before it is called.
        If m_StrUserMaxPic(ShowP) > 0 Then
            FamUserIdEdit = m_StrUsersId(ShowP)
            FamUserNumEdit = ShowP
            FamUserPicEdit = m_StrUsersPicDefName(ShowP)
            FamUserPicSize = m_StrUsersPicDefsize(ShowP)
            famUserStr20Pics = arrBtn(ShowP).Text & " " & m_StrFamName
            FormFocus20PicsShow = "ShowUserPic"
            frm20PicsShow()
        End If
    End Sub

    Private Sub newPictureBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Clearing InPic lets the next MouseMove rebuild the preview; without it the hover panel
        ' would stay stale for the next picture.
        InPic = False
        iCntl = 0

        Dim ShowP As Integer
        Dim ShowI As PictureBox = CType(sender, PictureBox)
        Dim StrShowI As String = ""
        ShowP = ShowI.Tag

        ToolTip1.SetToolTip(ShowI, "")
        PicUserPic.ImageLocation = Nothing
        PnlUsePic.Visible = False
        Me.Cursor = Cursors.Arrow

        ' The timer resumes only when TxtHis is showing, undoing the stop made when the preview
        ' opened.
        If TxtHis.Visible = True Then
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False
        End If

    End Sub

    Private Sub HandleDynamictlpMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        PanelsHide()
    End Sub

    Private Sub HidePanelsMouseMoveInFamilyShow()

        PnlCache.Visible = False
        PnlEvents.Visible = False

    End Sub

    ''' <summary>
    ''' Builds the hover preview once per entry into a picture: InPic blocks repeated work on every
    ''' move event until MouseLeave clears it.
    ''' </summary>
    Private Sub newPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.EventArgs)

        ' While dropped pictures await saving, the hover preview stays suppressed so it cannot
        ' cover the save controls.
        If BtnSaveDragPicVis = True Then Exit Sub

        If SetSize = "Seq" Or SetSize = "Map" Then Exit Sub

        If Status = "Edit" Then Exit Sub

        ' ChangePicNumRefresh forces one rebuild even while the pointer is still inside, after
        ' which it is consumed.
        If ChangePicNumRefresh = True Then
            ChangePicNumRefresh = False
            InPic = False
        End If

        If InPic = True Then Exit Sub
        InPic = True

        PnlCache.Visible = False

        HidePanelsMouseMoveInFamilyShow()

        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        Dim ShowP As Integer
        Dim ShowI As PictureBox = CType(sender, PictureBox)
        Dim StrShowI As String
        ShowP = ShowI.Tag

        ' The preview is offered only in Show status with UserBigPic set to the string "True";
        ' otherwise the cursor is reset and the panel hidden.
        If Status <> "Show" Or UserBigPic <> "True" Then
            arrPic(ShowP).Cursor = Cursors.Arrow
            PnlUsePic.Visible = False
            Exit Sub
        End If

        StrShowI = ""
        ' A zero or negative picture count means nothing to preview, so the hand cursor is shown
        ' only when pictures exist.
        If m_StrUserMaxPic(ShowP) <= 0 Then
            arrPic(ShowP).Cursor = Cursors.Arrow
            PnlUsePic.Visible = False
            Exit Sub
        Else
            arrPic(ShowP).Cursor = Cursors.Hand
        End If

        Dim NowPicLeft As Integer
        ' The panel spans the full height and uses a 6:9 width ratio, centred in the side area.
        ' Example: HParent + HTop = 450 gives width 300; with lwSideer = 400 and lwExtraer = 0,
        ' NowPicLeft = (400 - 300) / 2 = 50, so in right-to-left layouts Left = 50, otherwise Left
        ' = Me.Width - 300 - 50.
        With PnlUsePic
            .Top = 0
            .Height = HParent + HTop
            .Width = CInt(.Height * 6 / 9)
            If lwExtraer > 0 Then NowPicLeft = CInt(lwSideer + lwExtraer) Else NowPicLeft = lwSideer
            NowPicLeft = CInt((NowPicLeft - .Width) / 2)
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then .Left = NowPicLeft Else .Left = Me.Width - .Width - NowPicLeft
        End With

        PicUserPic.ImageLocation = arrPicName(ShowP)
        ' Size code "L" stretches the image to 1.1 times the inner panel height and shifts it left
        ' by a sixth of its width; for a 300-pixel panel that is width 330 and Left -55. Code "H"
        ' fills the panel instead.
        If arrPicSize(ShowP) = "L" Then
            PicUserPic.Dock = DockStyle.None
            PicUserPic.Anchor = AnchorStyles.Top
            PicUserPic.Anchor = AnchorStyles.Bottom
            PicUserPic.Height = PnlUserPicIn.Height
            PicUserPic.Width = CInt(PnlUserPicIn.Height * 1.1)
            PicUserPic.Left = CInt(-(PicUserPic.Width / 6))
        End If
        If arrPicSize(ShowP) = "H" Then
            PicUserPic.Dock = DockStyle.Fill
            PicUserPic.Width = PnlUserPicIn.Width
            PicUserPic.Left = 0
        End If

        ' With no stored name a generic label is chosen by slot: below 21 by the m_StrUsersMin
        ' flag "1" or "0", 21 and 22 fixed labels; any other slot or flag leaves the label empty.
        If m_StrUsersName(ShowP) = "" Then
            If ShowP < 21 Then
                If m_StrUsersMin(ShowP) = "1" Then
                    If aLang = "Heb" Then StrShowI = "הילדה"
                    If aLang = "Eng" Then StrShowI = "the Child"
                End If
                If m_StrUsersMin(ShowP) = "0" Then
                    If aLang = "Heb" Then StrShowI = "הילד"
                    If aLang = "Eng" Then StrShowI = "the Child"
                End If
            End If
            If ShowP = 21 Then
                If aLang = "Heb" Then StrShowI = "האב"
                If aLang = "Eng" Then StrShowI = "the Father"
            End If
            If ShowP = 22 Then
                If aLang = "Heb" Then StrShowI = "האם"
                If aLang = "Eng" Then StrShowI = "the Mother"
            End If
        Else
            StrShowI = m_StrUsersName(ShowP)
        End If

        ' Status is always "Show" here because of the earlier exit, so the tooltip always carries
        ' the picture count and the label.
        If Status = "Show" Then
            If aLang = "Heb" Then SetToolTip(ShowI, "לחץ כאן כדי להציג את " & vbCrLf &
                          m_StrUserMaxPic(ShowP) & " התמונות של " & StrShowI)
            If aLang = "Eng" Then SetToolTip(ShowI, "Press here to See all " & vbCrLf &
                           m_StrUserMaxPic(ShowP) & " Pictures of " & StrShowI)
        Else
            SetToolTip(ShowI, "")
        End If

        LblUserName.Text = StrShowI
        ' Showing the preview hides PnlMyFamilyApps and stops Timer1 so neither competes with it
        ' while hovering.
        PnlUsePic.Visible = True
        PnlMyFamilyApps.Visible = False
        Timer1.Enabled = False

    End Sub

    ''' <summary>
    ''' Any exception from the tooltip call is swallowed, so a failed tooltip update never
    ''' interrupts the mouse handler that called it.
    ''' </summary>
    Public Overloads Sub SetToolTip(ByVal conControlName As Control, ByVal strCaption As String)
        Try
            TT.SetToolTip(conControlName, strCaption)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "DragDrop Pictures"

    Private Sub newPictureBox_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop

        ' When both conditions hold, the SetSizeLimit text is assigned last and is the one shown.
        If SetSizeLimit = "Yes" Or Status = "Edit" Then
            If Status = "Edit" Then
                If aLang = "Heb" Then msgStr = "כדי להוסיף תמונות, יש להיות במצב תצוגה"
                If aLang = "Eng" Then msgStr = "To add Pictures, App should be in Show mode"
            End If
            If SetSizeLimit = "Yes" Then
                If aLang = "Heb" Then msgStr = "כדי להוסיף תמונות, יש להיות במצב רגיל"
                If aLang = "Eng" Then msgStr = "To add Pictures, App should be in Regular mode"
            End If
            messageOnTop()
            Exit Sub
        End If

        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        Dim ShowI As PictureBox = CType(sender, PictureBox)

        ' Maps the control name "Pic1".."Pic22" to iCntl; a name outside that range leaves iCntl
        ' at its earlier value.
        Dim DragP As Integer = 1
        While DragP < 23
            If ShowI.Name = "Pic" & DragP Then
                iCntl = DragP
                Exit While
            End If
            DragP += 1
        End While

        Me.Cursor = Cursors.WaitCursor

        ' PicStr is replaced only when the drop carries a file list; other data keeps whatever
        ' paths were stored before.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            PicStr = CType(e.Data.GetData(DataFormats.FileDrop), String())
        End If

        noPicDrag = False

        ' Raising this flag defers the save to a later confirmation and, through the MouseMove
        ' guard, freezes the hover preview meanwhile.
        BtnSaveDragPicVis = True

        PnlUsePic.Visible = False

    End Sub

    Private Sub LblParentName_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop

        If SetSize = "Seq" Or SetSize = "Map" Then Exit Sub

        If SetSizeLimit = "Yes" Then Exit Sub

        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        ' Slot 24 marks the parent-name label as the drop target, distinct from picture slots 1 to
        ' 22.
        iCntl = 24
        Me.Cursor = Cursors.WaitCursor

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            PicStr = CType(e.Data.GetData(DataFormats.FileDrop), String())
        End If

        noPicDrag = False

        BtnSaveDragPicVis = True
    End Sub

    Private Sub LblParentDate_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop

        If SetSize = "Seq" Or SetSize = "Map" Then Exit Sub

        If SetSizeLimit = "Yes" Then Exit Sub
        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        ' Slot 23 marks the parent-date label; this path pumps pending messages instead of
        ' switching to the wait cursor.
        iCntl = 23
        Application.DoEvents()

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            PicStr = CType(e.Data.GetData(DataFormats.FileDrop), String())
        End If
        noPicDrag = False

        BtnSaveDragPicVis = True

    End Sub

#End Region

#Region "handle message"

    ''' <summary>
    ''' Enabling tmrMessage at 1000 ms and zeroing snia before the label changes makes every call
    ''' restart the timer-driven display of msgStr.
    ''' </summary>
    Sub messageOnTop()
        tmrMessage.Interval = 1000
        tmrMessage.Enabled = True
        snia = 0
        lblMessage.Text = msgStr
    End Sub

    ''' <summary>
    ''' Callers check BtnSaveDragPic.Visible right after this and exit, so the warning replaces the
    ''' action while a drag save is pending.
    ''' </summary>
    Private Sub InAMiddelOfPicSave()
        If BtnSaveDragPic.Visible = True Then
            If aLang = "Heb" Then msgStr = "גררת תמונות לשמירה. דאג לשמור או בטל פעולה"
            If aLang = "Eng" Then msgStr = "You Darged Pictures to Save. Save or Cancel first"
            messageOnTop()
        Else
            lblMessage.Text = ""
        End If
    End Sub

#End Region

    ''' <summary>
    ''' While FormFocus is "Select" or "Password", HandlerUse is False and every handler here
    ''' ignores input.
    ''' </summary>
    Private Sub HandlerCheck()
        If FormFocus = "Select" Or FormFocus = "Password" Then
            HandlerUse = False
        Else
            HandlerUse = True
        End If
    End Sub

    Private Sub HandleDynamicButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim btnu As Button = CType(sender, Button)
        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        InAMiddelOfPicSave()
        If BtnSaveDragPic.Visible = True Then Exit Sub

        Dim bU As Integer = 1
        While bU < 25
            If btnu.Name = "Btn" & bU Then

                ' Slots 23 and 24 follow m_StrAbaGaros and m_StrImaGrosa, where -1 means there is
                ' no family to open, so the click does nothing.
                If bU = 23 Or bU = 24 Then
                    If bU = 23 Then itUserNum = 23 Else itUserNum = 24


                    If (bU = 23 And m_StrAbaGaros = -1) Or bU = 24 And m_StrImaGrosa = -1 Then
                    Else
                        If bU = 23 Then loadedFamId = m_StrAbaGaros
                        If bU = 24 Then loadedFamId = m_StrImaGrosa
                        LoadOrRefresh = "Load"
                        loadFamily()
                        ShowFromWhereWeCame()
                    End If

                Else
                    ' A zero family id for a relative means no continuation exists, so the message
                    ' is shown and loading is skipped.
                    If m_StrUsersLoadFamId(bU) = 0 Then
                        If aLang = "Heb" Then msgStr = "אין או טרם הוגדר המשך לבן המשפחה"
                        If aLang = "Eng" Then msgStr = "Realtive has or not yet added a Family"
                        messageOnTop()
                        Exit Sub
                    End If
                    ' FamUserIdEdit is set before loading so ShowFromWhereWeCame can find the same
                    ' relative in the newly loaded family.
                    FamUserIdEdit = m_StrUsersId(bU)
                    loadedFamId = m_StrUsersLoadFamId(bU)
                    LoadOrRefresh = "Load"
                    loadFamily()
                    ShowFromWhereWeCame()
                End If

            End If
            bU += 1
        End While

    End Sub

    ''' <summary>
    ''' Map buttons are named "Btn{slot},{row}" with row between tlpFamUp and tlpFamDown. Example:
    ''' "Btn22,3" gives MapIUser = 22, mainTTTT = 3 and "up", because slots above 20 are parents.
    ''' </summary>
    Private Sub HandleDynamicButtonClickMap(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim btnu As Button = CType(sender, Button)
        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        InAMiddelOfPicSave()
        If BtnSaveDragPic.Visible = True Then Exit Sub

        Dim bU As Integer = 1
        While bU < 25
            For i = tlpFamUp To tlpFamDown
                If btnu.Name = "Btn" & bU & "," & (i) Then

                    mainTTTT = i
                    If bU > 20 Then SetDorDownOrUp = "up" Else SetDorDownOrUp = "down"
                    MapIUser = bU

                    If bU = 23 Or bU = 24 Then
                        ' Same rule as the single-family view, but the ancestor ids come from the
                        ' per-row Map arrays.
                        If (bU = 23 And m_StrAbaGarosMap(i) = -1) Or bU = 24 And m_StrImaGrosaMap(i) = -1 Then
                        Else
                            If bU = 23 Then loadedFamId = m_StrAbaGarosMap(i)
                            If bU = 24 Then loadedFamId = m_StrImaGrosaMap(i)
                            LoadOrRefresh = "Load"
                            loadFamily()
                            ShowFromWhereWeCame()
                        End If
                    Else
                        If m_StrUsersLoadFamIdMap(bU, i) = 0 Then
                            If aLang = "Heb" Then msgStr = "אין או טרם הוגדר המשך לבן המשפחה"
                            If aLang = "Eng" Then msgStr = "Realtive has or not yet added a Family"
                            messageOnTop()
                            Exit Sub
                        End If
                        FamUserIdEdit = m_StrUsersIdMap(bU, i)
                        loadedFamId = m_StrUsersLoadFamIdMap(bU, i)
                        LoadOrRefresh = "Load"
                        loadFamily()
                        ShowFromWhereWeCame()
                    End If

                End If
            Next
            bU += 1
        End While

    End Sub

    ''' <summary>
    ''' TryCast lets a sender that is not a button leave without an exception; the cursor reflects
    ''' whether the relative in that row has a family to open.
    ''' </summary>
    Private Sub HandleDynamicButtonMouseMoveMap(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        Dim btnu As Button = TryCast(sender, Button)
        If btnu Is Nothing Then Exit Sub

        Dim bU As Integer = 1
        While bU < 25
            For i = tlpFamUp To tlpFamDown
                If btnu.Name = "Btn" & bU & "," & (i) Then
                    If m_StrUsersLoadFamIdMap(bU, i) = 0 Then
                        Me.Cursor = Cursors.Arrow
                    Else
                        Me.Cursor = Cursors.Hand
                    End If

                End If
            Next
            bU += 1
        End While

    End Sub

    Private Sub HandleDynamicButtonMouseLeaveMap()

        Me.Cursor = Cursors.Arrow

    End Sub

#Region "Show family web Yellow Mark"

    ''' <summary>
    ''' Runs after loadFamily, so the arrays now describe the new family; it decorates buttons whose
    ''' user id matches FamUserIdEdit. In Seq and Map layouts nothing is marked.
    ''' </summary>
    Private Sub ShowFromWhereWeCame()

        If SetSize = "Seq" Or SetSize = "Map" Then Exit Sub

        Dim i As Integer = 1
        While i < cFamNum + 1
            ' Matching relatives among slots 1 to cFamNum get the down icon, and only if the file
            ' exists, since Image.FromFile would throw otherwise.
            If m_StrUsersId(i) = FamUserIdEdit Then
                findIfIconExistStr = FBIconPath & "\FB_DownCon.png"
                findIfIconExist()
                If findIfIconExistBoolean Then
                    arrBtnNext(i).BackgroundImage = Image.FromFile(findIfIconExistStr)
                    arrBtnNext(i).BackgroundImageLayout = ImageLayout.Stretch
                End If
            End If
            i += 1
        End While
        ' Parent slots 21 and 22 get the up icon only when they also have a family id to return
        ' to.
        i = 21
        While i < 23
            If m_StrUsersId(i) = FamUserIdEdit And m_StrUsersLoadFamId(i) <> 0 Then
                findIfIconExistStr = FBIconPath & "\FB_UpCon.png"
                findIfIconExist()
                If findIfIconExistBoolean Then
                    arrBtnNext(i).BackgroundImage = Image.FromFile(findIfIconExistStr)
                    arrBtnNext(i).BackgroundImageLayout = ImageLayout.Stretch
                End If
            End If
            i += 1
        End While

    End Sub

#End Region

    ''' <summary>
    ''' Hand cursor only for slots whose m_StrUsersLoadFamId is non-zero, so the cursor tells
    ''' whether a click will open a family.
    ''' </summary>
    Private Sub HandleDynamicButtonMouseMove(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        Dim btnu As Button = TryCast(sender, Button)
        If btnu Is Nothing Then Exit Sub

        Dim bU As Integer = 1
        While bU < 25
            If btnu.Name = "Btn" & bU Then
                If m_StrUsersLoadFamId(bU) = 0 Then
                    Me.Cursor = Cursors.Arrow
                Else
                    Me.Cursor = Cursors.Hand
                End If
            End If
            bU += 1
        End While

    End Sub

    Private Sub HandleDynamicButtonMouseLeave()

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Pauses video before opening the info form; the Fam… fields and FormFocusUserInfShow are read
    ''' by frmUserInfShow, so they are set first.
    ''' </summary>
    Private Sub HandleDynamicButtonInfClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim btnu As Button = CType(sender, Button)
        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        InAMiddelOfPicSave()
        If BtnSaveDragPic.Visible = True Then Exit Sub

        VideoPause()
        Dim bU As Integer = 1
        While bU < 23
            If btnu.Name = "BtnShowInf" & bU Then
                With FrmUserInf
                    FamUserIdEdit = m_StrUsersId(bU)
                    FamUserNumEdit = bU
                    FamUserPicEdit = m_StrUsersPicDefName(bU)
                    FamUserPicSize = m_StrUsersPicDefsize(bU)
                    ' The info form follows the main form's direction: Hebrew, or English with
                    ' aLangRtl, gives right-to-left.
                    If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                        .RightToLeft = RightToLeft.Yes
                    Else
                        .RightToLeft = RightToLeft.No
                    End If
                    .lblTop.Text = m_StrUsersName(bU)
                    FormFocusUserInfShow = "ShowUserInfo"
                    frmUserInfShow()
                End With
            End If
            bU += 1
        End While

    End Sub

    ''' <summary>
    ''' Info buttons exist for slots 1 to 22, so only those names give the hand cursor.
    ''' </summary>
    Private Sub HandleDynamicButtonInfMouseMove(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        Dim btnu As Button = TryCast(sender, Button)
        If btnu Is Nothing Then Exit Sub

        Dim bU As Integer = 1
        While bU < 23
            If btnu.Name = "BtnShowInf" & bU Then
                Me.Cursor = Cursors.Hand
            End If
            bU += 1
        End While

    End Sub

    ''' <summary>
    ''' Add-family buttons cover slots 1 to 24, unlike add-picture and add-info buttons, which stop
    ''' at 22.
    ''' </summary>
    Private Sub HandleDynamicButtonAddFamMouseMove(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        Dim btnu As Button = TryCast(sender, Button)
        If btnu Is Nothing Then Exit Sub

        Dim bU As Integer = 1
        While bU < 25
            If btnu.Name = "BtnAddFam" & bU Then
                Me.Cursor = Cursors.Hand
            End If
            bU += 1
        End While

    End Sub

    ''' <summary>
    ''' Hand cursor only for "BtnAddPic1".."BtnAddPic22"; other buttons leave the cursor as it was.
    ''' </summary>
    Private Sub HandleDynamicButtonAddPicMouseMove(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        Dim btnu As Button = TryCast(sender, Button)
        If btnu Is Nothing Then Exit Sub

        Dim bU As Integer = 1
        While bU < 23
            If btnu.Name = "BtnAddPic" & bU Then
                Me.Cursor = Cursors.Hand
            End If
            bU += 1
        End While

    End Sub

    ''' <summary>
    ''' Hand cursor only for "BtnAddInf1".."BtnAddInf22"; the loop compares every name even after a
    ''' match.
    ''' </summary>
    Private Sub HandleDynamicButtonAddInfMouseMove(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

        HandlerCheck()
        If HandlerUse = False Then Exit Sub

        Dim btnu As Button = TryCast(sender, Button)
        If btnu Is Nothing Then Exit Sub

        Dim bU As Integer = 1
        While bU < 23
            If btnu.Name = "BtnAddInf" & bU Then
                Me.Cursor = Cursors.Hand
            End If
            bU += 1
        End While

    End Sub

#Region "events"

#End Region

End Class
