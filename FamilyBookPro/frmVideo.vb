''' <summary>
''' Plays numbered video clips in an embedded Windows Media Player. Load fills the list with numbers
''' 1 to v_StrVideoMax and starts a timer. Picking a number loads that clip's file at its start
''' time, and the timer pauses it at its end time. Background MP3 audio pauses while a clip plays
''' and resumes when the clip stops or pauses. Closing stops, mutes and clears the player before the
''' form is disposed.
''' </summary>
Public Class frmVideo
    Private Sub frmVideo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Mono raises Load again whenever a panel around this form recreates its handle.
        If lstVid.Items.Count > 0 Then Exit Sub
        setLang()
        TlpVid.Dock = DockStyle.Fill
        LoadNum()
        tmrVideo.Enabled = True
    End Sub
    Public Sub frmVideoClose()
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        AxWindowsMediaPlayer1.settings.mute = True
        AxWindowsMediaPlayer1.URL = ""
        Close()
        Dispose()
    End Sub
    Private Sub LoadNum()
        ' If v_StrVideoMax is below 1, the list stays empty, so the guard in Load does not stop a
        ' repeated Load.
        For icount As Integer = 1 To v_StrVideoMax
            lstVid.Items.Add(icount)
        Next
    End Sub
    Private Sub setLang()
        If aLang = "Heb" Then frmTop.lblVid.Text = "בחר בקטע מהרשימה"
        If aLang = "Eng" Then frmTop.lblVid.Text = "Select a Video from List"
    End Sub
    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
    End Sub

    Private Sub lstVid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVid.SelectedIndexChanged
        ' The flag is set true before findIfFileExist runs, and its value afterwards chooses
        ' between the two branches below.
        If findIfFileExistBoolean = False Then findIfFileExistBoolean = True


        If lstVid.Text = "" Then Exit Sub
        ' The item text converts implicitly to an Integer index into the v_StrVideo arrays. ivid
        ' keeps that index for the end-time check in tmrVideo_Tick.
        Dim p_ivid As Integer = lstVid.Text
        ivid = p_ivid
        findIfFileExistStr = FBVidFolderLocation + "\" + v_StrVideoFileName(p_ivid)
        findIfFileExist()
        If findIfFileExistBoolean Then
            AxWindowsMediaPlayer1.Dock = DockStyle.Fill
            AxWindowsMediaPlayer1.stretchToFit = True
            AxWindowsMediaPlayer1.URL = findIfFileExistStr
            ' The seek comes after URL is set, so it applies to the newly loaded clip.
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = v_StrVideoStartTime(p_ivid)
            frmTop.lblVid.Text = v_StrVideoTitle(p_ivid)
            lblVid.Text = v_StrVideoTitle(p_ivid)
        Else
            ' When the file is missing, the message follows aLang and is copied to msgStr. The
            ' player keeps whatever clip it had before, since its URL is left unchanged.
            If aLang = "Heb" Then
                frmTop.lblVid.Text = "קטע הוידאו מספר " & ivid & " חסר"
            End If
            If aLang = "Eng" Then frmTop.lblVid.Text = "Video Clip Number " & ivid & " is Missing"
            msgStr = frmTop.lblVid.Text

        End If

    End Sub

    Private Sub BtnVidBig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub BtnVideoClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub BtnVideoClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVideoClose.Click
        frmTop.PnlBigVid.Visible = False
        frmTop.BringToFront()
        frmTop.EnableTopPanel()
        frmTop.ShowVidInPanel()
    End Sub

    Private Sub AxWindowsMediaPlayer1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxWindowsMediaPlayer1.Enter

    End Sub

    Private Sub tmrVideo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrVideo.Tick
        ' The position is rounded to whole seconds. Example: 41.6 gives 42, which pauses a clip
        ' whose end time is 42. An end time of 0 (none set) plays the clip to its end.
        VidSec = CInt(Math.Round(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition))
        If VidSec = v_StrVideoEndTime(ivid) And v_StrVideoEndTime(ivid) <> 0 Then AxWindowsMediaPlayer1.Ctlcontrols.pause()
    End Sub

    Private Sub AxWindowsMediaPlayer1_PlayStateChange(ByVal sender As System.Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxWindowsMediaPlayer1.PlayStateChange
        ' Windows Media Player states 1, 2 and 3 are Stopped, Paused and Playing. The MP3 player
        ' is therefore paused only while a clip is playing.
        If e.newState = 1 Then
            frmMp3.Mp3Play()
        ElseIf e.newState = 3 Then
            frmMp3.Mp3Pause()
        ElseIf e.newState = 2 Then
            frmMp3.Mp3Play()


        End If
    End Sub

    Private Sub AxWindowsMediaPlayer1_PositionChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PositionChangeEvent) Handles AxWindowsMediaPlayer1.PositionChange
    End Sub

    Private Sub frmVideo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' A zero ColorSelectInt means no scheme has been chosen, so the form keeps its own
        ' background colour.
        If ColorSelectInt = 0 Then Exit Sub
        Me.BackColor = Color.FromArgb(ColorSelectInt)
    End Sub
End Class
