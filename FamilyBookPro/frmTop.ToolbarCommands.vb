' Toolbar handlers for the main form: licence-gated buttons that open dialogs or external tools, a
' hover preview of the selected family picture, a timed history feed in TxtHis, an embedded video
' form and a cycler that steps each family slot through its personal pictures from tbl_pic. The
' handlers share form-level state: ChangeUserPicStop and the GetPicturesChange colour are set by
' both hover and click, Timer1 drives the history feed and is paused by the picture preview, and
' the m_StrUsersPic* arrays are filled once by GetChangedPic and then read on each cycle. Each
' button pairs MouseMove (hand cursor) with MouseLeave (arrow cursor).
Imports WMPLib
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient
Imports System.Management
Imports System.Globalization
Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

#Region "Change Main Picture"
    ''' <summary>
    ''' Each hover pair in this class works the same way: MouseMove sets the hand cursor on every
    ''' move and MouseLeave restores the arrow, so the cursor is right again once the pointer leaves
    ''' the button.
    ''' </summary>
    Private Sub BtnPicFam_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPicFam.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnPicFam_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnPicFam.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Show History"
    Private Sub BtnHistory_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnHistory_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Video"
    Private Sub BtnVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub BtnVideo_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub BtnVideo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Change Big Pic"
    Private Sub PicBig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
#End Region

#Region "frmTop PicFam = Big Pic"
    Private Sub PicPicFam_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPicFam.Click
    End Sub

    Private Sub PicPicFam_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicPicFam.MouseDoubleClick
    End Sub

    ''' <summary>
    ''' Entering the family picture sets the same flag and green colour that UserPicChanges toggles,
    ''' then opens the enlarged preview over the panel.
    ''' </summary>
    Private Sub PicPicFam_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPicFam.MouseEnter
        ChangeUserPicStop = True
        GetPicturesChange.BackColor = System.Drawing.Color.Green
        ShowMouseMoveBigPic()
    End Sub

    ''' <summary>
    ''' Leaving always sets the flag back to False and the button to red, whatever the button click
    ''' last set it to, and closes the preview.
    ''' </summary>
    Private Sub PicPicFam_MouseLeave1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPicFam.MouseLeave
        ChangeUserPicStop = False
        GetPicturesChange.BackColor = System.Drawing.Color.Red
        HideMouseMoveBigPic()
    End Sub

    ''' <summary>
    ''' Builds the enlarged preview for the entry chosen in LstPicFam. iPic must be set first
    ''' because TlpBigPicSize and the name lookup both index p_strfamilyPicSize and
    ''' p_strfamilyPicName with it. CInt raises an error for non-numeric list text.
    ''' </summary>
    Private Sub ShowMouseMoveBigPic()
        Dim newY As Integer
        Dim newX As Integer
        Me.Cursor = Cursors.Hand
        ' An empty selection falls back to index 0.
        If LstPicFam.Text = "" Then
            iPic = 0
        Else
            iPic = CInt(LstPicFam.Text)
        End If
        PnlUsePic.Visible = False
        ' Preview width is the settings panel width less the picture panel and a 5 pixel gap, e.g.
        ' 1000 - 200 - 5 = 795; the height matches PnlSet.
        newX = PnlSet.Width - PnlPicFam.Width - 5
        newY = PnlSet.Height
        TlpBigPicSize()
        PicPicFam.Dock = DockStyle.Fill
        ' The path goes into the shared field findIfPicExistStr, and that field is read again
        ' after findIfPicExist runs, so the order of these steps matters.
        findIfPicExistStr = FBPicFolderLocation & "\" & p_strfamilyPicName(iPic)
        findIfPicExist()
        ' Backslashes become the platform separator; on Windows the separator is also a backslash,
        ' so the path is unchanged there.
        findIfPicExistStr = findIfPicExistStr.Replace("\", IO.Path.DirectorySeparatorChar)
        ' ImageLocation is assigned only when the path differs, so hovering again over the same
        ' picture does not reload the file.
        If PicBig.ImageLocation <> findIfPicExistStr Then PicBig.ImageLocation = findIfPicExistStr
        ' Timer1 also drives the history feed in Timer1_Tick, so opening the preview pauses that
        ' feed.
        Timer1.Enabled = False

        With PnlBigPic
            .Visible = True
            .Size = New System.Drawing.Size(newX, newY)
            ' In right-to-left layouts the preview sits at the left edge; otherwise it is
            ' right-aligned, e.g. form width 1200 and newX 795 give X = 405.
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .Location = New Point(0, 0)
            Else
                .Location = New Point((Me.Width - newX), 0)
            End If
        End With
        ' DoEvents lets the panel paint before the mouse event returns.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Sets the three-by-three layout from the size code of picture iPic. "L" gives the centre cell
    ''' almost the whole area. "H" keeps the full height but narrows the centre column to 60 with 20
    ''' on each side. In both cases each axis sums to 100. Any other code leaves the previous styles
    ''' in place.
    ''' </summary>
    Private Sub TlpBigPicSize()
        With TlpPicBig
            If p_strfamilyPicSize(iPic) = "L" Then
                .ColumnStyles(0).Width = 0.2
                .ColumnStyles(1).Width = 99.6
                .ColumnStyles(2).Width = 0.2
                .RowStyles(0).Height = 0.2
                .RowStyles(1).Height = 99.6
                .RowStyles(2).Height = 0.2
            End If
            If p_strfamilyPicSize(iPic) = "H" Then
                .ColumnStyles(0).Width = 20
                .ColumnStyles(1).Width = 60
                .ColumnStyles(2).Width = 20
                .RowStyles(0).Height = 0.2
                .RowStyles(1).Height = 99.6
                .RowStyles(2).Height = 0.2
            End If
        End With
    End Sub

    Private Sub PicPicFam_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicPicFam.MouseMove

    End Sub
#End Region

#Region "History Commands"
    Private Sub BtnHistory_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' On each tick, appends history entry sni to TxtHis and moves the caret to the end so the
    ''' newest entry scrolls into view. The end text is appended on the tick that lifts sni to
    ''' h_StrHistoryMax + 1. The only integer that passes the range test is h_StrHistoryMax + 4, and
    ''' on that tick the box is cleared and sni starts again at 0. Example with h_StrHistoryMax = 3:
    ''' entries 0 to 3 appear, the end text comes when sni reaches 4, and the feed restarts when sni
    ''' reaches 7.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim endHis As String = Nothing
        TxtHis.Text = TxtHis.Text + System.Environment.NewLine + System.Environment.NewLine + h_StrHistoryText(sni)
        sni = sni + 1
        TxtHis.SelectionStart = TxtHis.Text.Length
        TxtHis.ScrollToCaret()
        TxtHis.Refresh()
        ' For an aLang value other than these two, endHis stays Nothing, and Nothing concatenates
        ' as an empty string.
        If aLang = "Heb" Then endHis = "סוף ההיסטוריה"
        If aLang = "Eng" Then endHis = "End of History"
        If sni = h_StrHistoryMax + 1 Then TxtHis.Text = TxtHis.Text + System.Environment.NewLine + System.Environment.NewLine + endHis
        If sni > h_StrHistoryMax + 3 And sni < h_StrHistoryMax + 5 Then
            sni = 0 : TxtHis.Text = "" : TxtHis.SelectionStart = TxtHis.Text.Length : TxtHis.ScrollToCaret() : TxtHis.Refresh()
        End If
    End Sub

    Private Sub TxtHis_ChangeUICues(ByVal sender As Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles TxtHis.ChangeUICues

    End Sub
    ''' <summary>
    ''' Clicking the text closes the history view: it stops the feed, shows the command table again,
    ''' removes the border and calls ResetHis.
    ''' </summary>
    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtHis.Click
        Timer1.Enabled = False
        TlpHisAndVidCmd.Visible = True
        PnlHisAndVid.BorderStyle = BorderStyle.None
        PnlHis.Visible = False
        ResetHis()
    End Sub
    ''' <summary>
    ''' The feed pauses on entry only after MouseLeave has set moveFromTxtHis.
    ''' </summary>
    Private Sub TxtHis_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtHis.MouseEnter
        If moveFromTxtHis = True Then Timer1.Enabled = False
    End Sub

    Private Sub TxtHis_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtHis.MouseLeave
        ' Leaving restarts the timer only while the history view is shown.
        If PnlHis.Visible = True Then Timer1.Enabled = True
        moveFromTxtHis = True
    End Sub

    Private Sub TxtHis_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TxtHis.MouseMove
    End Sub

    Private Sub TextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtHis.TextChanged

    End Sub
#End Region

#Region "Show History in Panel"

    Private Sub PnlHisAndVid_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlHisAndVid.Paint

    End Sub

    ''' <summary>
    ''' In Show mode this pauses any video, fills the panel with the history text and restarts the
    ''' feed from the first entry at one entry every 2500 ms. In Edit mode it opens the history
    ''' editor instead. Any other Status value does nothing.
    ''' </summary>
    Private Sub BtnHistory_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHistory.Click
        If Status = "Show" Then      'Click History
            VideoPause()
            TlpHisAndVidCmd.Visible = False
            PnlHis.Dock = DockStyle.Fill
            TxtHis.Dock = DockStyle.Fill
            PnlHis.Visible = True
            PnlHisAndVid.BorderStyle = BorderStyle.FixedSingle
            TxtHis.Visible = True
            sni = 0
            Timer1.Enabled = True : Timer1.Interval = 2500
        End If

        If Status = "Edit" Then
            frmEditHistoryShow()
        End If
    End Sub

    Private Sub BtnHistory_MouseLeave1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHistory.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnHistory_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnHistory.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Show Video in Panel"
    ''' <summary>
    ''' Music is paused before either branch runs, so it also stops in Edit mode and for any other
    ''' Status value.
    ''' </summary>
    Private Sub BtnVideo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVideo.Click
        frmMp3.Mp3Pause()
        If Status = "Show" Then ShowVidInPanel()
        If Status = "Edit" Then frmEditVideoShow()
    End Sub

    ''' <summary>
    ''' Embeds frmVideo as a child control. TopLevel must be False before the form is added to
    ''' Controls, because WinForms refuses to add a top-level form to a container. The close,
    ''' enlarge and label controls are placed in columns 0 to 2 of row 0 of TlpVideoControl. Setting
    ''' the second row of frmVideo's table to height 0 hides its file list.
    ''' </summary>
    Public Sub ShowVidInPanel()
        frmVideo.TopLevel = False 'my video form
        TlpVideo.Controls.Add(frmVideo)
        TlpVideo.Controls.Add(TlpVideoControl, 0, 1)
        TlpVideoControl.Controls.Add(BtnVidBig, 0, 0)
        TlpVideoControl.Controls.Add(lblVid, 1, 0)
        TlpVideoControl.Controls.Add(BtnVideoClose, 2, 0)
        frmVideo.TlpVid.RowStyles(1).Height = 0 'change to 1 to show Listbox

        ' The form is shown and then docked, so it fills TlpVideo once the panel becomes visible.
        frmVideo.Show()
        frmVideo.Dock = DockStyle.Fill
        PnlVid.Dock = DockStyle.Fill
        TlpVideo.Dock = DockStyle.Fill
        PnlVid.Visible = True
        TlpHisAndVidCmd.Visible = False
        PnlHisAndVid.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub BtnVideo_MouseLeave1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVideo.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub BtnVideo_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnVideo.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub AxMediaPlayer1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub lstVid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
#End Region

#Region "Show Video Copy"
    Private Sub PnlVid_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlVid.Paint

    End Sub

    Private Sub BtnVidBig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PnlVid.Height = 1000
    End Sub
#End Region

#Region "License"
    Private Sub lblLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub BtnLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub BtnLicense_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub BtnLicense_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Message"
    Private Sub lblMessage_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
#End Region

#Region "Add Family"
    ''' <summary>
    ''' The empty Then branch lets the two editing licence states through; any other state shows the
    ''' licence message and stops before the panels are touched.
    ''' </summary>
    Private Sub BtnAddFamily_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddFamily.Click
        If licenseStatus = "yeEdit" Or licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        PnlHide()
        FormFocusFamily = "AddOnlyFamily"
        frmFamilyShow()
    End Sub
#End Region

#Region "Delete Family"
    Private Sub BtnDeleteFamily_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteFamily.Click
        If licenseStatus = "yeEdit" Or licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        PnlHide()
        ' With no family rows there is nothing to delete, so the list form is not opened.
        If MaxFamilyRows = 0 Then
            If aLang = "Heb" Then msgStr = "אין משפחה בתוכנה"
            If aLang = "Eng" Then msgStr = "No Family Exist"
            messageOnTop()
            Exit Sub
        End If
        FormFocusList = "DeleteFamily"
        frmListShow()
    End Sub
#End Region

#Region "Copy Picture Family"
    ''' <summary>
    ''' Picture copying also accepts the view-only licence state. The loop collects default picture
    ''' names for slots 1 to cFamNum plus slots 21 and 22 and skips the unused family slots in
    ''' between. For example, with cFamNum = 4, slots 1-4, 21 and 22 add six names. DragPicCount is
    ''' not reset here, so the names go after whatever count it already holds.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetPictureCopy.Click
        tmrMessageStop()
        If licenseStatus = "yeEdit" Or licenseStatus = "full" Or licenseStatus = "yeView" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        For i = 1 To 22
            If i > cFamNum And i < 21 Then
            Else
                DragPicCount = DragPicCount + 1
                UserPicNameCopy(DragPicCount) = m_StrUsersPicDefName(i)
            End If
        Next
        PnlHide()
        Application.DoEvents()
        famUserStr20Pics = StrFamilyName
        FormFocusLoader = "CopyFamilyPic"
        frmLoaderShow()
        Application.DoEvents()
        ' frmLoaderShow returns before these calls, so the loader form is closed and disposed once
        ' its work is done.
        loader.Close()           'close the loading and dispose
        loader.Dispose()
    End Sub

    Private Sub NotWorking()
        If aLang = "Heb" Then msgStr = "לא עובד זמנית"
        If aLang = "Eng" Then msgStr = "Not Working Yet"
        messageOnTop()
    End Sub

#End Region

#Region "Change Pic"
    ''' <summary>
    ''' Loads every slot's personal pictures from tbl_pic. For each of the 22 slots with a nonzero
    ''' user id, it reads column 1 as the file name and column 3 as the size code into the next
    ''' index of that slot's arrays. Counts are appended to, not set, so ResetChangePic must run
    ''' first. The result also gives m_StrUsersPicMaximum, the largest count in any slot, which
    ''' ChangeUserPicture uses to wrap.
    ''' </summary>
    Private Sub GetChangedPic()
        Dim qMax As String
        Dim qPic As String
        ' The connection is opened only if it is closed and is closed again at the end.
        If con.State = ConnectionState.Closed Then con.Open()
        For i = 1 To 22
            ' DataSet.Clear removes the rows of the previous slot; without it Fill would add to
            ' them and the row count would include the other user's pictures.
            ds.Clear()
            If m_StrUsersId(i) <> 0 Then
                sql = "SELECT * FROM tbl_pic where userid = " & CStr(m_StrUsersId(i))
                da = New OleDb.OleDbDataAdapter(sql, con)
                da.Fill(ds, "pictures")
                MaxRows = ds.Tables("pictures").Rows.Count

                For q = 0 To MaxRows - 1
                    m_StrUsersPicMax(i) = m_StrUsersPicMax(i) + 1
                    m_StrUsersPicName(i, m_StrUsersPicMax(i)) = ds.Tables("pictures").Rows(q).Item(1).ToString
                    ' Only "H" and "L" are stored; any other code leaves whatever size was in that
                    ' array cell before.
                    If (ds.Tables("pictures").Rows(q).Item(3).ToString) = "H" Then m_StrUsersPicSize(i, m_StrUsersPicMax(i)) = "H"
                    If (ds.Tables("pictures").Rows(q).Item(3).ToString) = "L" Then m_StrUsersPicSize(i, m_StrUsersPicMax(i)) = "L"
                    qMax = CStr(m_StrUsersPicMax(i))
                    qPic = m_StrUsersPicName(i, m_StrUsersPicMax(i))
                Next q
            End If
        Next i
        If con.State = ConnectionState.Open Then con.Close()
        m_StrUsersPicMaximum = m_StrUsersPicMax(1)
        ' Slot 1 seeds the maximum, and the loop compares slots 2 to 22 against it.
        For p = 2 To 22     'find the Pic Max
            If (m_StrUsersPicMax(p) > m_StrUsersPicMaximum) Then
                m_StrUsersPicMaximum = m_StrUsersPicMax(p)
            End If
        Next p
    End Sub

    ''' <summary>
    ''' Clears names up to each slot's current count before the counts are zeroed; the order matters
    ''' because the first loop uses those counts as its bounds. Size codes are not cleared.
    ''' </summary>
    Private Sub ResetChangePic()
        For k = 1 To 22
            For i = 1 To m_StrUsersPicMax(k)
                m_StrUsersPicName(k, i) = ""
            Next i
        Next k
        For i = 1 To 22
            m_StrUsersPicMax(i) = 0
        Next i
    End Sub


    Private Sub BtnChangePic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetPicturesChange.Click
        tmrMessageStop()
        If licenseStatus = "yeEdit" Or licenseStatus = "full" Or licenseStatus = "yeView" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        PnlHide()
        UserPicChanges()
    End Sub

    ''' <summary>
    ''' Each click flips the flag and its green/red colour, and each click also advances the
    ''' pictures, whichever way the flag went.
    ''' </summary>
    Private Sub UserPicChanges()
        If ChangeUserPicStop = False Then
            GetPicturesChange.BackColor = System.Drawing.Color.Green
            ChangeUserPicStop = True
        ElseIf ChangeUserPicStop = True Then
            GetPicturesChange.BackColor = System.Drawing.Color.Red
            ChangeUserPicStop = False
        End If
        ChangeUserPicture()
    End Sub

    ''' <summary>
    ''' Advances every shown slot to its next personal picture. The database is read only once,
    ''' guarded by ChangePicLoaded. When ChangePicNum has reached the largest count and that count
    ''' is above 5, the counter restarts with a message. With a largest count of 5 or less the
    ''' counter keeps rising, and each slot wraps its own index instead.
    ''' </summary>
    Private Sub ChangeUserPicture()
        If ChangePicLoaded = False Then
            ChangePicNum = 0
            ResetChangePic()
            GetChangedPic()
            ChangePicLoaded = True
        End If
        If ChangePicNum >= m_StrUsersPicMaximum And m_StrUsersPicMaximum > 5 Then
            ChangePicNum = 0
            If aLang = "Heb" Then msgStr = "כל התמונות האישיות הוצגו, מתחיל מהתחלה"
            If aLang = "Eng" Then msgStr = "All Personal Pictures Showen, Start Again"
            messageOnTop()
        End If
        ChangePicNum = ChangePicNum + 1
        Dim K As Integer = ChangePicNum
        ChangePicNumRefresh = True
        ' Slots cFamNum+1 to 20 are skipped, as in the copy handler. Slots with no pictures are
        ' skipped, and slots with one picture are set only on the first step.
        For i = 1 To 22
            If i > cFamNum And i < 21 Then
            Else
                Dim qNum As String = CStr(m_StrUsersPicMax(i))
                If CDbl(qNum) = 0 Then Continue For
                If CDbl(qNum) = 1 And (ChangePicNum > 1) Then Continue For
                ' Subtracting the slot's count until K fits maps the counter into 1..count. For
                ' example, count 3 and ChangePicNum 8 give K = 5, then 2.
                If ChangePicNum > m_StrUsersPicMax(i) And m_StrUsersPicMax(i) > 0 Then
                    K = ChangePicNum
LblTryWithK:
                    If K > m_StrUsersPicMax(i) Then
                        K = K - m_StrUsersPicMax(i)
                        GoTo LblTryWithK
                    End If
                End If
                With arrPic(i)
                    findIfPicExistStr = FBPicFolderLocation & "\" & m_StrUsersPicName(i, K)
                    findIfPicExist()
                    PicSizeStr = m_StrUsersPicSize(i, K)
                    arrPicSize(i) = PicSizeStr
                    arrPicName(i) = findIfPicExistStr
                    ' iCntl is set before setLPic and before the overlay buttons are placed, and
                    ' both index their controls with it.
                    iCntl = i
                    setLPic()
                    'myInf button on
                    arrBtnInf(iCntl).Size = New System.Drawing.Size(BtnInfLsC, BtnInfLsC) 'myInf size
                    arrBtnInf(iCntl).Location = New Point(BtnInfLxC, BtnInfLyC) 'myInf loc
                    'myAddFam button
                    arrBtnAddFam(iCntl).Size = New System.Drawing.Size(BtnsLwC, BtnsLhC) 'myAddFam
                    ' The three add buttons are stacked at fixed multiples of BtnsLtC. For
                    ' example, BtnsLtC = 20 places them at Y = 96, 118 and 140.
                    arrBtnAddFam(iCntl).Location = New Point(BtnsLlC, CInt(BtnsLtC * 4.8)) 'myAddFam
                    'myAddPic button
                    arrBtnAddPic(iCntl).Size = New System.Drawing.Size(BtnsLwC, BtnsLhC) 'myAddPic
                    arrBtnAddPic(iCntl).Location = New Point(BtnsLlC, CInt(BtnsLtC * 5.9)) 'myAddPic
                    'myAddInf button
                    arrBtnAddInf(iCntl).Size = New System.Drawing.Size(BtnsLwC, BtnsLhC) 'myAddInf
                    arrBtnAddInf(iCntl).Location = New Point(BtnsLlC, CInt(BtnsLtC * 7)) 'myAddInf
                    ' The image path is assigned after the size, name and button layout are
                    ' updated.
                    .ImageLocation = findIfPicExistStr
                End With
            End If
        Next i
    End Sub
#End Region

#Region "Deploy Family"
    Private Sub BtnDeployFamily_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeployFamily.Click
        If licenseStatus = "yeEdit" Or licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        PnlHide()
        frmDeployShow()
    End Sub

    ''' <summary>
    ''' The deploy dialog is shown modally and mirrored for Hebrew, or for English with
    ''' right-to-left turned on; the call blocks until it closes.
    ''' </summary>
    Private Sub frmDeployShow()
        tmrMessageStop()
        With frmDeploy
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No
            End If
            .ShowDialog()
        End With
    End Sub
    Private Sub BtnDeployFamily_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeployFamily.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub BtnDeployFamily_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnDeployFamily.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Manage Database"
    Private Sub BtnManageData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnManageData.Click
        If licenseStatus = "yeEdit" Or licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        PnlHide()
        frmManageDBshow()
    End Sub

    ''' <summary>
    ''' Same modal, language-mirrored pattern as the deploy dialog, for the database manager.
    ''' </summary>
    Private Sub frmManageDBshow()
        tmrMessageStop()
        With frmManageDb
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No
            End If
            .ShowDialog()
        End With
    End Sub
    Private Sub BtnManageData_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnManageData.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub BtnManageData_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnManageData.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Manage Files"
    Private Sub BtnManageFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnManageFiles.Click
        If licenseStatus = "yeEdit" Or licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        PnlHide()
        frmManageFiles()
    End Sub

    ''' <summary>
    ''' FrmFileSet is disposed after its modal session; referring to a default form instance again
    ''' in VB creates a new one, so the next click gets a fresh form.
    ''' </summary>
    Private Sub frmManageFiles()
        tmrMessageStop()
        With FrmFileSet
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No
            End If
            .ShowDialog()
            .Dispose()
        End With
    End Sub
    Private Sub BtnManageFiles_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnManageFiles.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub BtnManageFiles_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnManageFiles.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Add Family MouseLeave"
    Private Sub BtnAddFamily_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddFamily.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub BtnAddFamily_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnAddFamily.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Delete Family MouseLeave"
    Private Sub BtnDeleteFamily_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteFamily.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub BtnDeleteFamily_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnDeleteFamily.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

#End Region

#Region "Screenshot MouseLeave"
    Private Sub GetScreenshot_MouseLeave1(sender As Object, e As EventArgs) Handles GetScreenshot.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub GetScreenshot_MouseMove1(sender As Object, e As MouseEventArgs) Handles GetScreenshot.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Copy Pic MouseLeaves"
    Private Sub TabEdit_Click(sender As Object, e As EventArgs) Handles TabAction.Click

    End Sub

    Private Sub GetPictureCopy_MouseLeave(sender As Object, e As EventArgs) Handles GetPictureCopy.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub GetPictureCopy_MouseMove(sender As Object, e As MouseEventArgs) Handles GetPictureCopy.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Export Pic MouseLeaves"

    Private Sub GetPicturesExport_MouseLeave(sender As Object, e As EventArgs) Handles GetPicturesExport.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub GetPicturesExport_MouseMove(sender As Object, e As MouseEventArgs) Handles GetPicturesExport.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Change Pic MouseLeaves"
    Private Sub GetPicturesChange_MouseLeave(sender As Object, e As EventArgs) Handles GetPicturesChange.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub GetPicturesChange_MouseMove(sender As Object, e As MouseEventArgs) Handles GetPicturesChange.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Backup"
    ''' <summary>
    ''' Looks for the backup program beside the application and starts it with focus. Shell does not
    ''' wait for the program to exit, so this form stays usable. If the file is missing, a message
    ''' asks the user to reinstall.
    ''' </summary>
    Private Sub BtnBackup_Click(sender As Object, e As EventArgs) Handles BtnBackup.Click
        tmrMessageStop()
        If licenseStatus = "yeEdit" Or licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        PnlHide()
        Dim FamilyBookBackup As String = AppPath & "\FamilyBookBackup.exe"
        If System.IO.File.Exists(FamilyBookBackup) = True Then
            Shell(FamilyBookBackup, AppWinStyle.NormalFocus)
        Else
            If aLang = "Heb" Then msgStr = "תוכנת הגיבוי לא נמצאה, נא התקן את התוכנה מחדש"
            If aLang = "Eng" Then msgStr = "Backup Application was not Found. Please Reinstall FamilyBook Application"
            messageOnTop()
        End If
    End Sub
    Private Sub BtnBackup_MouseLeave(sender As Object, e As EventArgs) Handles BtnBackup.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub BtnBackup_MouseMove(sender As Object, e As MouseEventArgs) Handles BtnBackup.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub
#End Region

#Region "Create Tree MouseLeaves"
    Private Sub btnCreateTree_MouseEnter(sender As Object, e As EventArgs)
        PnlHide()
    End Sub
    Private Sub btnCreateTree_MouseLeave(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnCreateTree_MouseMove(sender As Object, e As MouseEventArgs)
        Me.Cursor = Cursors.Hand
    End Sub

#End Region

#Region "Calendar MouseLeaves"
    Private Sub BtnCalendar_MouseEnter(sender As Object, e As EventArgs)
        PnlHide()
    End Sub
    Private Sub BtnCalendar_MouseLeave(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub BtnCalendar_MouseMove(sender As Object, e As MouseEventArgs)
        Me.Cursor = Cursors.Hand
    End Sub

#End Region

#Region "Show History MouseLeaves"

    ''' <summary>
    ''' This button only clears the panels and shows the not-working message.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btnShowHistory.Click
        tmrMessageStop()
        PnlHide()
        NotWorking()
    End Sub
    Private Sub btnShowHistory_MouseLeave(sender As Object, e As EventArgs) Handles btnShowHistory.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnShowHistory_MouseMove(sender As Object, e As MouseEventArgs) Handles btnShowHistory.MouseMove
        Me.Cursor = Cursors.Hand
    End Sub

#End Region


End Class
