Imports System.Reflection
Imports FamilyBookPro

''' <summary>
''' WinForms forms and the ActiveX media player controls need a single-threaded apartment, so every
''' test in the fixture runs on an STA thread.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class MediaTests

    <SetUp>
    Public Sub SetUp()
        ' Each test starts from a fresh database and the same shared globals: Hebrew language,
        ' family 1 as both the loaded and the edited family, and music allowed. The saved video
        ' row's famid of 1 comes from m_StrFamId here.
        TestDb.FreshDatabase()
        aLang = "Heb"
        loadedFamId = 1
        m_StrFamId = 1
        playMusic = True
    End Sub

    Private Shared Sub SetField(ByVal target As Object, ByVal name As String, ByVal value As Object)
        ' GetField returns Nothing when no non-public instance field has this exact name, so a
        ' misspelled name ends in a NullReferenceException.
        target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(target, value)
    End Sub

    Private Shared Function Column(ByVal sqlText As String) As String
        ' The caller's query becomes a subquery whose column must be named x; group_concat joins
        ' its values with commas, giving strings such as "A,X,B,C".
        Return CStr(TestDb.Scalar("SELECT group_concat(x) FROM (" & sqlText & ")"))
    End Function

    ' Saves one paragraph through the edit form's Add, placed before position pos (0: at the end).
    Private Shared Sub AddParagraph(ByVal f As frmEditHistory, ByVal text As String, ByVal pos As Integer)
        TestDb.Invoke(f, "BtnAddInf_Click", f, EventArgs.Empty)
        f.TxtHis.Text = text
        ' Only a positive position is typed into the box, so 0 leaves it as the form set it.
        If pos > 0 Then f.ComboBox1.Text = CStr(pos)
        TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
    End Sub

    ' Moves the paragraph on grid row 'row' to position pos through the edit form's Edit.
    Private Shared Sub MoveParagraph(ByVal f As frmEditHistory, ByVal row As Integer, ByVal pos As Integer)
        TestDb.Invoke(f, "BtnEditInf_Click", f, EventArgs.Empty)
        ' A click on column 2 of the row selects that paragraph for editing, and only then is its
        ' new position typed.
        TestDb.Invoke(f, "dtg_CellClick", f, New DataGridViewCellEventArgs(2, row))
        f.ComboBox1.Text = CStr(pos)
        TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
    End Sub

    <Test>
    Public Sub HistoryEditInsertsMovesEditsAndShowsParagraphsInOrder()
        ' A family 2 paragraph at order 1 shows that numbering, moving and listing in family 1
        ' leave other families' rows out.
        TestDb.Scalar("INSERT INTO tbl_fam_info (faminfo, famid, [order]) VALUES ('B of family 2', 2, 1)")
        loadFamilyHistory() ' as frmTop's family load does; it leaves the table the edit grid binds to
        Dim f As New frmEditHistory
        f.Show()
        AddParagraph(f, "A", 0)
        AddParagraph(f, "B", 0)
        AddParagraph(f, "C", 0)
        ' X at position 2 pushes B and C down, giving A=1, X=2, B=3, C=4.
        AddParagraph(f, "X", 2)
        Assert.AreEqual("A,X,B,C", Column("SELECT faminfo AS x FROM tbl_fam_info WHERE famid = 1 ORDER BY [order]"))
        ' Grid column 1 holds the order numbers, and they must run 1 to 4 with no gap after the
        ' insert.
        Assert.AreEqual("1,2,3,4", String.Join(",", From r As DataGridViewRow In f.dtg.Rows Select r.Cells(1).Value))
        ' Moving row 0 (A, order 1) to 3 lifts X and B to 1 and 2 while C keeps 4, so the text
        ' order is X,B,A,C and the numbers stay 1 to 4.
        MoveParagraph(f, 0, 3)
        Assert.AreEqual("X,B,A,C", Column("SELECT faminfo AS x FROM tbl_fam_info WHERE famid = 1 ORDER BY [order]"))
        Assert.AreEqual("1,2,3,4", Column("SELECT [order] AS x FROM tbl_fam_info WHERE famid = 1 ORDER BY [order]"))
        ' The find box filters the shared "history" table, and only B contains the letter B.
        f.txtFind.Text = "B"
        Assert.AreEqual(1, ds.Tables("history").Rows.Count)
        TestDb.Invoke(f, "dtg_CellClick", f, New DataGridViewCellEventArgs(2, 0)) ' B, number 2, alone in the found rows
        f.TxtHis.Text = "Bb"
        TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
        f.Close()
        ' The edit made on the filtered row changes B's text in place and keeps its position 2.
        Assert.AreEqual("X,Bb,A,C", Column("SELECT faminfo AS x FROM tbl_fam_info WHERE famid = 1 ORDER BY [order]"))

        ' Show mode: frmTop's history card shows the loaded family's paragraphs by their order.
        h_StrHistoryText(4) = "left from another family"
        ' Reloading fills h_StrHistoryText from index 0 with X,Bb,A,C and empties slot 4, which
        ' held stale text. h_StrHistoryMax becomes 5 for four paragraphs, and the join of five
        ' slots ends in an empty one.
        loadFamilyHistory()
        Assert.AreEqual(5, h_StrHistoryMax)
        Assert.AreEqual("X,Bb,A,C,", String.Join(",", h_StrHistoryText, 0, 5))
        Dim top As frmTop = FamilyBookPro.My.MyProject.Forms.frmTop
        ' Status "Show" makes the history button run the show mode of the card.
        SetField(top, "Status", "Show")
        TestDb.Invoke(top, "BtnHistory_Click_2", top, EventArgs.Empty)
        ' The timer is ticked four times, one tick for each of the four paragraphs, and is then
        ' turned off so it adds nothing more. The newlines between paragraphs are stripped before
        ' the text is compared.
        For i As Integer = 1 To 4
            TestDb.Invoke(top, "Timer1_Tick", top, EventArgs.Empty)
        Next
        top.Timer1.Enabled = False
        Assert.AreEqual("XBbAC", top.TxtHis.Text.Replace(Environment.NewLine, ""))
    End Sub

    <Test>
    Public Sub HistoryMoveFindsTheParagraphByIdNotText()
        loadFamilyHistory()
        Dim f As New frmEditHistory
        f.Show()
        AddParagraph(f, "same", 0)
        AddParagraph(f, "B", 0)
        AddParagraph(f, "same", 0)
        ' Rows 0 and 2 both read "same", with ids 1 and 3. Moving row 2 to position 1 must move id
        ' 3, so ids read 3,1,2 by order; a lookup by text would have moved id 1 instead.
        MoveParagraph(f, 2, 1)
        TestDb.Invoke(f, "BtnAllignEng_Click", f, EventArgs.Empty)
        Assert.AreEqual(HorizontalAlignment.Right, f.TxtHis.TextAlign)
        TestDb.Invoke(f, "BtnHeb_Click", f, EventArgs.Empty)
        f.Close()
        Assert.AreEqual("3,1,2", Column("SELECT faminfoid AS x FROM tbl_fam_info ORDER BY [order]"))
    End Sub

    ' A paragraph of the full 254 characters, opened for edit and shortened, is counted again
    ' and offers Save.
    <Test>
    Public Sub HistoryEditOfAFullParagraphCountsAndOffersSave()
        loadFamilyHistory()
        Dim f As New frmEditHistory
        f.Show()
        AddParagraph(f, New String("a"c, 254), 0)
        TestDb.Invoke(f, "BtnEditInf_Click", f, EventArgs.Empty)
        ' The 254-character paragraph is the only row, so row 0 opens it for edit.
        TestDb.Invoke(f, "dtg_CellClick", f, New DataGridViewCellEventArgs(2, 0))
        f.TxtHis.Text = New String("a"c, 250)
        Assert.AreEqual("250", f.lblTxtCount.Text)
        Assert.IsTrue(f.BtnSave.Visible)
        f.Close()
    End Sub

    <Test>
    Public Sub VideoLinkKeepsItsPeriodAndPlaysFromStartToEnd()
        ' An empty file is enough for the link dialog to list clip.mp4 and for the player to be
        ' given its path.
        File.WriteAllText(Path.Combine(FBVidFolderLocation, "clip.mp4"), "")
        Dim f As New frmEditVideo
        f.Show()
        TestDb.Invoke(f, "BtnAddVid_Click", f, EventArgs.Empty)
        TestDb.Invoke(f, "dtg_CellClick", f, New DataGridViewCellEventArgs(0, 0))
        f.TxtVidTitle.Text = "Wedding"
        f.TxtVidPeriod.Text = "1990"
        ' under finds the control in row 1 of TlpTimimg, in the same column as the given label.
        ' Values are typed below the visible Start and End labels, whatever those controls are
        ' named.
        Dim under = Function(label As Control) f.TlpTimimg.GetControlFromPosition(f.TlpTimimg.GetColumn(label), 1)
        under(f.lblStart).Text = "5" ' typed under Start and End, as the user sees them
        under(f.LblEnd).Text = "20"
        TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
        TestDb.Invoke(f, "BtnEditVid_Click", f, EventArgs.Empty)
        TestDb.Invoke(f, "dtg_CellClick", f, New DataGridViewCellEventArgs(0, 0))
        Assert.AreEqual("1990", f.TxtVidPeriod.Text)
        ' Opening the saved link for edit seeks the player to its start of 5 seconds.
        Assert.AreEqual(5, f.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 0.5)
        ' With a duration of 3725 seconds, one timer tick writes "3725" into lblDuration.
        f.AxWindowsMediaPlayer1.Ctlcontrols.currentItem.duration = 3725
        TestDb.Invoke(f, "tmrVideo_Tick", f, EventArgs.Empty)
        Assert.AreEqual("3725", f.lblDuration.Text)
        ' Next steps the player one second, from 5 to 6.
        TestDb.Invoke(f, "BtnNext_Click", f, EventArgs.Empty)
        Assert.AreEqual(6, f.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 0.01)
        TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
        f.Close()
        ' The stored row is title, period (in VidYear), famid 1, start 5 (var1) and end 20 (var2).
        ' The position moved by Next does not change the stored start.
        Assert.AreEqual("Wedding|1990|1|5|20", TestDb.Scalar("SELECT VidTitle || '|' || VidYear || '|' || famid || '|' || var1 || '|' || var2 FROM tbl_vid"))

        ' Show mode, the clip played from 0: it plays, the album music pauses while it plays and
        ' comes back when the clip stops at an end time set later.
        loadFamilyVideo()
        v_StrVideoStartTime(1) = 0
        Dim music As frmMp3 = FamilyBookPro.My.MyProject.Forms.frmMp3
        ' The album music gets a URL so there is a playing track to pause and resume.
        music.MediaAudio.URL = "song.mp3"
        Dim top As frmTop = FamilyBookPro.My.MyProject.Forms.frmTop
        SetField(top, "Status", "Show")
        TestDb.Invoke(top, "BtnVideo_Click_1", top, EventArgs.Empty)
        Dim v As frmVideo = FamilyBookPro.My.MyProject.Forms.frmVideo
        If v.lstVid.Items.Count = 0 Then TestDb.Invoke(v, "frmVideo_Load", v, EventArgs.Empty) ' frmTop is not on screen here
        v.lstVid.SelectedIndex = 0
        Dim player = v.AxWindowsMediaPlayer1
        ' Slashes are made the same on both sides because the player may report the path with the
        ' other separator.
        Assert.AreEqual(Path.Combine(FBVidFolderLocation, "clip.mp4").Replace("/", "\"), player.URL.Replace("/", "\"))
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsPlaying, player.playState)
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsPaused, music.MediaAudio.playState)
        ' At position 0 with no end time reached, a tick leaves the clip playing.
        TestDb.Invoke(v, "tmrVideo_Tick", v, EventArgs.Empty)
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsPlaying, player.playState)
        player.Ctlcontrols.currentPosition = 5
        ' With the end time equal to the position (5 and 5), the next tick pauses the clip and the
        ' album music plays again.
        v_StrVideoEndTime(1) = 5
        TestDb.Invoke(v, "tmrVideo_Tick", v, EventArgs.Empty)
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsPaused, player.playState)
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsPlaying, music.MediaAudio.playState)
        ' The big view moves the frmVideo itself into PnlBigVid, and the clip keeps its position
        ' of 5.
        TestDb.Invoke(top, "BtnVidBig_Click_1", top, EventArgs.Empty)
        Assert.IsTrue(top.PnlBigVid.Contains(v))
        Assert.AreEqual(5, player.Ctlcontrols.currentPosition, 0.5)
        TestDb.Invoke(top, "BtnVideoClose_Click_1", top, EventArgs.Empty)
        Assert.AreEqual("", player.URL)
        Assert.IsFalse(top.PnlVid.Visible)

        ' Edit again with a second link: once the first is deleted, the row on top is the second,
        ' and it takes an update.
        TestDb.Exec("INSERT INTO tbl_vid (VidTitle, VidDetails, VidFile, VidYear, famid, var1, var2) VALUES ('Party', '', 'clip.mp4', '2000', 1, '0', '0')")
        f = New frmEditVideo
        f.Show()
        TestDb.Invoke(f, "BtnEditVid_Click", f, EventArgs.Empty)
        TestDb.Invoke(f, "dtg_CellClick", f, New DataGridViewCellEventArgs(0, 0))
        TestDb.Invoke(f, "BtnDel_Click", f, EventArgs.Empty)
        TestDb.Invoke(f, "BtnDelSure_Click", f, EventArgs.Empty)
        ' After the delete the grid holds only Party, so row 0 is Party, and Save must update it
        ' rather than the deleted row.
        TestDb.Invoke(f, "dtg_CellClick", f, New DataGridViewCellEventArgs(0, 0))
        f.TxtVidTitle.Text = "Party at home"
        TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
        f.Close()
        Assert.AreEqual("Party at home|2000", TestDb.Scalar("SELECT group_concat(VidTitle || '|' || VidYear) FROM tbl_vid"))
    End Sub

    <Test>
    Public Sub VideoShowListsEachClipOnceAndBigViewShowsThePlayerAndItsWayBack()
        Dim top As frmTop = MainWindowTests.OpenMain()
        For Each clip As String In {"a.mp4", "b.mp4"}
            ' Two clips for family 1, each with start '5' and end '20'.
            TestDb.Exec("INSERT INTO tbl_vid (VidTitle, VidFile, famid, var1, var2) VALUES (?, ?, 1, '5', '20')", clip, clip)
            File.WriteAllText(Path.Combine(FBVidFolderLocation.Replace("\", "/"), clip), "")
        Next
        ' Family 1 and full size must be set before the password click logs the window in.
        StartFamId = 1 : SetSize = "Full"
        TestDb.Invoke(top, "BtnPassword_Click_4", top, EventArgs.Empty)
        TestDb.Invoke(top, "BtnVideo_Click_1", top, EventArgs.Empty)
        Dim v As frmVideo = FamilyBookPro.My.MyProject.Forms.frmVideo
        ' The list holds clip numbers, each clip once.
        Assert.AreEqual({1, 2}, v.lstVid.Items)
        v.lstVid.SelectedIndex = 0
        Assert.AreEqual(5, v.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 0.5)
        TestDb.Invoke(top, "BtnVidBig_Click_1", top, EventArgs.Empty)
        Assert.IsTrue(top.PnlBigVid.Contains(v.AxWindowsMediaPlayer1) And v.AxWindowsMediaPlayer1.Visible And v.BtnVideoClose.Visible)
        ' Closing from frmVideo returns it to TlpVideo, hides the big panel and re-enables the
        ' tabs, and the list is not filled a second time.
        TestDb.Invoke(v, "BtnVideoClose_Click_1", v, EventArgs.Empty)
        Assert.IsTrue(top.TlpVideo.Contains(v) And v.Visible And Not top.PnlBigVid.Visible And top.TabControl1.Enabled)
        Assert.AreEqual({1, 2}, v.lstVid.Items)
        Assert.AreEqual("a.mp4", top.lblVid.Text)
        top.Dispose()
    End Sub

    <Test>
    Public Sub MusicPlaysTheSoundFilesInTurnFromTheStartTrack()
        ' notes.txt is not a sound file and must be skipped in the turn.
        For Each name As String In {"a.mp3", "b.mp3", "notes.txt"}
            File.WriteAllText(Path.Combine(FBMp3FolderLocation, name), "")
        Next
        MP3Start = "a.mp3"
        Dim m As New frmMp3
        TestDb.Invoke(m, "frmMp3_Load", m, EventArgs.Empty)
        Dim played As New List(Of String)
        ' Each round stops the track and ticks five times. Round 1 moves from a.mp3 to b.mp3,
        ' round 2 wraps back to a.mp3, and in round 3, with playMusic False, the URL stays a.mp3.
        For round As Integer = 1 To 3
            If round = 3 Then playMusic = False
            m.Mp3Stop()
            For tick As Integer = 1 To 5
                TestDb.Invoke(m, "tmrMusic_Tick", m, EventArgs.Empty)
            Next
            played.Add(Path.GetFileName(m.MediaAudio.URL.Replace("\", "/")))
        Next
        Assert.AreEqual({"b.mp3", "a.mp3", "a.mp3"}, played.ToArray())
        m.Dispose()
        m = New frmMp3
        TestDb.Invoke(m, "frmMp3_Load", m, EventArgs.Empty)
        ' playMusic is still False, so a newly loaded music form sets no URL.
        Assert.AreEqual("", m.MediaAudio.URL)
    End Sub

    <Test>
    Public Sub MusicLoadsAFolderOfMoreThanAThousandSoundFiles()
        ' 1001 files make the folder list run past a thousand entries.
        For n As Integer = 1 To 1001
            File.WriteAllText(Path.Combine(FBMp3FolderLocation, n & ".mp3"), "")
        Next
        MP3Start = "1.mp3"
        Dim m As New frmMp3
        TestDb.Invoke(m, "frmMp3_Load", m, EventArgs.Empty)
        StringAssert.EndsWith("1.mp3", m.MediaAudio.URL)
        m.Dispose()
    End Sub

    <Test>
    Public Sub MemoryPageShowsWithItsFilesMissing()
        ' ShowNomi selects the memorial page rather than a family's own page.
        ShowNomi = True
        Dim music As frmMp3 = FamilyBookPro.My.MyProject.Forms.frmMp3
        music.MediaAudio.URL = "song.mp3"
        Dim f As New frmMemory
        f.Show()
        Assert.AreEqual("לזכרו של רינה", f.Text)
        Assert.IsTrue(f.TlpNomi.Visible)
        ' The page's video file is absent, so the player gets no URL, while the album music is
        ' still paused for the page.
        Assert.AreEqual("", f.MPlayerNomiVid.URL)
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsPaused, music.MediaAudio.playState)
        ' The web and video buttons must not fail with their files missing, and the video button
        ' shows the player.
        TestDb.Invoke(f, "BtnWebNomi1_Click", f, EventArgs.Empty)
        TestDb.Invoke(f, "BtnNomiVid1_Click", f, EventArgs.Empty)
        Assert.IsTrue(f.MPlayerNomiVid.Visible)
        ' Home clears ShowNomi and lets the album music play again.
        TestDb.Invoke(f, "BtnNomiHome_Click", f, EventArgs.Empty)
        Assert.IsFalse(ShowNomi)
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsPlaying, music.MediaAudio.playState)

        ' A family's own page (id 12, one of those the code names), its files missing too.
        loadedFamId = 12
        f = New frmMemory
        f.Show()
        Assert.AreEqual("לזכרו של אליהו", f.Text)
        Assert.IsTrue(f.tlpHaim.Visible)
        ' The words button shows WebHaim on the family page even though its files are missing.
        TestDb.Invoke(f, "BtnHaimWords_Click", f, EventArgs.Empty)
        Assert.IsTrue(f.WebHaim.Visible)
        TestDb.Invoke(f, "BtnHaimHome_Click", f, EventArgs.Empty)
    End Sub
End Class
