Imports FamilyBookPro

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class MainWindowTests

    Private top As frmTop

    Friend Shared Sub AddPerson(ByVal id As Integer, ByVal name As String, ByVal fam As String, ByVal born As Date, ByVal son As Integer)
        ' Each ? is filled by position: id, name, family, birth date, three later columns set to
        ' 11/11/1111 (the value other tests write to clear a date) and son.
        Exec("INSERT INTO tbl_user VALUES (?,?,'','',?,'','','',?,?,?,?,'0',?,'0','','','','','0','0','0','0','0','','')",
             id, name, fam, born, #11/11/1111#, #11/11/1111#, #11/11/1111#, son)
    End Sub

    Friend Shared Sub AddFamily(ByVal id As Integer, ByVal fam As String, ByVal father As String, ByVal mother As String, ByVal wed As Date, ByVal children As Integer, ByVal abaGaros As Integer)
        Exec("INSERT INTO tbl_fam VALUES (?,?,?,?,'',?,?,'0',0,?,0,0,'0','0','0','','1','0','9','0')",
             id, fam, father, mother, wed, children, abaGaros)
    End Sub

    Friend Shared Sub Place(ByVal famid As Integer, ByVal userid As Integer, ByVal cnumber As Integer, ByVal ownFam As Integer)
        ' cnumber 21 is the father's slot (Btn21) and 22 the mother's, and 1 upward are the
        ' children (Btn1, Btn14). loadcfamid is the family the person heads, or 0.
        Exec("INSERT INTO tbl_child_fam (famid, userid, cnumber, loadcfamid, str1, str2, str3, str4, var1, var2, var3, var4) VALUES (?,?,?,?,'0','0','0','0','1','0','0','0')", famid, userid, cnumber, ownFam)
    End Sub

    ''' <summary>Two linked families: David and Sarah Cohen with their son Moshe, and Moshe's own family.</summary>
    Friend Shared Sub TwoFamilies()
        ' Moshe is child 1 of family 1 with loadcfamid 2, which links the two cards.
        AddPerson(1, "David", "Cohen", #3/5/1950#, 1)
        AddPerson(2, "Sarah", "Cohen", #7/20/1952#, 0)
        AddPerson(3, "Moshe", "Cohen", #1/10/1975#, 1)
        AddPerson(4, "Rachel", "Cohen", #2/14/1977#, 0)
        AddFamily(1, "Cohen", "David", "Sarah", #6/1/1973#, 1, 0)
        AddFamily(2, "Cohen", "Moshe", "Rachel", #8/15/2000#, 0, 1)
        Place(1, 1, 21, 1) : Place(1, 2, 22, 1) : Place(1, 3, 1, 2)
        Place(2, 3, 21, 2) : Place(2, 4, 22, 2)
    End Sub

    ''' <summary>Runs a handler that opens a modal dialog, pressing the dialog's default button once it shows.</summary>
    Friend Shared Sub AcceptingDialog(ByVal top As Form, ByVal handler As String)
        ' The WinForms timer ticks on the UI thread. That thread keeps pumping messages while the
        ' handler waits in its modal dialog, so the tick can find the dialog.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   ' The default button is pressed through BeginInvoke, after the
                                   ' tick returns, and a dialog without one is closed through
                                   ' DialogResult. The timer stops first so each dialog is
                                   ' answered once.
                                   If f IsNot top AndAlso f.Modal AndAlso f.AcceptButton IsNot Nothing Then t.Stop() : f.BeginInvoke(New MethodInvoker(AddressOf f.AcceptButton.PerformClick)) : Exit For
                                   If f IsNot top AndAlso f.Modal Then t.Stop() : f.DialogResult = DialogResult.OK : Exit For
                               Next
                           End Sub
        t.Start()
        Try
            Invoke(top, handler, top, EventArgs.Empty)
        Finally
            ' Stopping in Finally keeps the timer from outliving a handler that threw or showed
            ' nothing.
            t.Stop()
        End Try
    End Sub

    ''' <summary>A day of this month as a Hebrew date number, as frmFirst's Loader computes them at start.</summary>
    Private Shared Function HebrewDayNumber(ByVal day As String) As String
        ' The text is day/month/year; e.g. day 01 with DateM 04 and DateY 2024 gives 01/04/2024,
        ' converted to Hebrew text and then to its number.
        DateTextGandH = day & "/" & DateM & "/" & DateY
        DateGtoHFunction()
        StrHebrewDateString = DateTextGandH
        HebrewDateToNumber()
        Return FullHeberewDateNumber
    End Function

    ''' <summary>Opens the main window as frmFirst's Timer1 does, with the globals a trial start sets.</summary>
    Friend Shared Function OpenMain(Optional ByVal music As String = "") As frmTop
        TestDb.FreshDatabase()
        GetSystemDateFormat()
        ' A code starting with "s" means month-first, so today's text follows the culture's order.
        Dim today As String = If(DateStrFormatM.StartsWith("s"), "MM/dd/yyyy", "dd/MM/yyyy")
        DateCurrent = Date.Today : DateCurrentStr = Format(DateCurrent, today)
        ' In 04/13/2024 the month starts at 1 and the day at 4, and in 13/04/2024 the reverse; the
        ' year starts at 7 in both.
        DateD = Mid(DateCurrentStr, If(today(0) = "M"c, 4, 1), 2) : DateM = Mid(DateCurrentStr, If(today(0) = "M"c, 1, 4), 2) : DateY = Mid(DateCurrentStr, 7, 4)
        CurrentFullHeberewDateNumber = HebrewDayNumber(DateD) : StartFullHeberewDateNumber = HebrewDayNumber("01")
        ' The last day comes from DaysInMonth, e.g. 30 for April, so the three numbers span today
        ' and the whole month.
        EndFullHeberewDateNumber = HebrewDayNumber(CStr(Date.DaysInMonth(CInt(DateY), CInt(DateM))))
        GetApplicationInfo()
        ' A music name creates an empty file in the music folder, with backslashes turned into /,
        ' and sets it to play at start.
        If music <> "" Then File.WriteAllText(Path.Combine(FBMp3FolderLocation.Replace("\", "/"), music), "") : MP3Start = music : playMusic = True
        ' These globals give English, an edit licence, a writable database, no family loaded and a
        ' password already set.
        aLang = "Eng" : lblAppStr = "FamilyBookPro" : licenseStatus = "yeEdit" : UserLicense = "" : DBWrite = True : loadedFamId = 0 : PasswordIsSet = True : adminPassword = ""
        TwoFamilies()
        ' These are the My.Forms default instances, the same ones TearDown disposes. DoEvents lets
        ' pending show work run before controls are read.
        Dim f As frmTop = Global.FamilyBookPro.My.MyProject.Forms.frmTop
        f.Show()
        Global.FamilyBookPro.My.MyProject.Forms.frmMp3.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Function Ctl(ByVal name As String) As Control
        ' Searches nested containers too and takes the first match; a missing name throws on the
        ' empty array.
        Return top.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Logs in with family 1 as the start family.</summary>
    Private Sub Login()
        StartFamId = 1 : StartFamName = "Cohen" : SetSize = "Full"
        Invoke(top, "BtnPassword_Click_4", top, EventArgs.Empty)
    End Sub

    <Test>
    Public Sub FamilyCardShowsParentsChildAndDatesAndMovesToChildFamilyAndBack()
        top = OpenMain() : Login()
        Assert.AreEqual("David", Ctl("Btn21").Text)
        ' 5 March 1950 is shown day-first as 05/03/1950.
        Assert.AreEqual("05/03/1950", Ctl("Lbl21").Text)
        Assert.AreEqual("Moshe", Ctl("Btn1").Text)
        ' Moshe's button opens family 2, where he takes the father's slot.
        Invoke(top, "HandleDynamicButtonClick", Ctl("Btn1"), EventArgs.Empty)
        Assert.AreEqual("Moshe", Ctl("Btn21").Text)
        ' The move-back button appears once there is a family to return to.
        Assert.IsTrue(top.BtnFamMoveMinus.Visible)
        Invoke(top, "BtnFamMoveMinus_Click_1", top.BtnFamMoveMinus, EventArgs.Empty)
        Assert.AreEqual("David", Ctl("Btn21").Text)
    End Sub

    <Test>
    Public Sub TextViewShowsControlTexts()
        top = OpenMain() : Login()
        top.CmbSetView.SelectedItem = "Text"
        Assert.AreEqual("Print Screen", top.GetScreenshot.Text)
    End Sub

    ''' <summary>The Levi family this month: Yossi's birthday on the 3rd, his wedding day on the 20th, and his late son Avraham's memorial day on the 9th.</summary>
    Private Sub EventsThisMonth()
        top = OpenMain()
        ' The dates are built from the current month, so the events fall in it whenever the test
        ' runs.
        Dim y As Integer = CInt(DateY), m As Integer = CInt(DateM)
        AddPerson(5, "Yossi", "Levi", New Date(y - 40, m, 3), 1)
        ' Avraham's birthday goes in January, or February when the month is January, so it never
        ' falls this month. Only his end date on the 9th, with var4 1, does.
        AddPerson(6, "Avraham", "Levi", New Date(y - 90, If(m = 1, 2, 1), 3), 1)
        Exec("UPDATE tbl_user SET userEdate = ?, var4 = '1' WHERE userid = 6", New Date(y - 10, m, 9))
        AddFamily(3, "Levi", "Yossi", "Dina", New Date(y - 15, m, 20), 0, 0)
        ' Yossi heads family 3 and Avraham is its child, with no family of his own.
        Place(3, 5, 21, 3) : Place(3, 6, 1, 0)
        Login()
    End Sub

    <Test>
    Public Sub OtherMonthsHaveNoEventsAndClickingAnEventOpensItsFamily()
        EventsThisMonth()
        ' With memorial events shown, the next month and the one before this are empty, and this
        ' month lists Avraham's day.
        Invoke(top, "btnMemoryEngEvents_CheckedChanged_2", top, EventArgs.Empty)
        Invoke(top, "BtnEventNext_Click_1", top, EventArgs.Empty)
        Assert.AreEqual(0, top.dtg.Rows.Count)
        Invoke(top, "BtnEventPrevios_Click_1", top, EventArgs.Empty)
        Invoke(top, "BtnEventPrevios_Click_1", top, EventArgs.Empty)
        Assert.AreEqual(0, top.dtg.Rows.Count)
        Invoke(top, "BtnThisMonth_Click", top, EventArgs.Empty)
        ' The month label is today's month and year.
        Assert.AreEqual(DateM & "/" & DateY, top.LblCurrentEngDate.Text)
        Assert.AreEqual(1, top.dtg.Rows.Count)
        Invoke(top, "btnEngEvents_CheckedChanged_1", top, EventArgs.Empty)
        Invoke(top, "lblMessage_MouseEnter", top, EventArgs.Empty)
        ' The pointer moving in: Mono moves PnlSet at the panel's top edge, then the panel is left for its table.
        Cursor.Position = top.dtg.PointToScreen(New Point(20, 20))
        ' The move at PnlSet's top edge, 20 px into PnlEvents, and the leave event with the
        ' pointer over the table must keep the panel open.
        Invoke(top, "PnlSet_MouseMove", top.PnlSet, New MouseEventArgs(MouseButtons.None, 0, top.PnlEvents.Left + 20, 0, 0))
        Invoke(top, "PnlEvents_MouseLeave", top.PnlEvents, EventArgs.Empty)
        Assert.IsTrue(top.PnlEvents.Visible)
        ' A move 5 px below the panel's bottom is outside it.
        Invoke(top, "PnlSet_MouseMove", top.PnlSet, New MouseEventArgs(MouseButtons.None, 0, top.PnlEvents.Left + 20, top.PnlEvents.Bottom + 5, 0))
        Assert.IsFalse(top.PnlEvents.Visible, "the pointer out of the panel hides it")
        Assert.Greater(top.ChkOnClickGotoFamily.Width, 0, "Show Family has room beside Excel")
        top.ChkOnClickGotoFamily.Checked = True
        ' With Show Family checked, clicking column 3 of the first row, Yossi's birthday, opens
        ' his family.
        Invoke(top, "dtg_CellClick", top.dtg, New DataGridViewCellEventArgs(3, 0))
        Assert.AreEqual("Yossi", Ctl("Btn21").Text)
    End Sub

    <Test>
    Public Sub MonthEventsListBirthdayAnniversaryAndMemorialAndExportToExcel()
        EventsThisMonth()
        Invoke(top, "btnEngEvents_CheckedChanged_1", top, EventArgs.Empty)
        ' Row 0 is Yossi's birthday and row 1 the wedding; column 3 holds the name and column 2
        ' the kind.
        Assert.AreEqual(2, top.dtg.Rows.Count)
        Assert.AreEqual("Yossi", top.dtg(3, 0).Value)
        Assert.AreEqual("Wedding Date", top.dtg(2, 1).Value)
        Invoke(top, "btnMemoryEngEvents_CheckedChanged_2", top, EventArgs.Empty)
        Assert.AreEqual(1, top.dtg.Rows.Count)
        Assert.AreEqual("Avraham", top.dtg(3, 0).Value)
        Dim book As String = Path.Combine(TestContext.CurrentContext.TestDirectory, "Book1.txt")
        ' Removing an earlier run's file makes sure the lines read come from this export.
        If File.Exists(book) Then File.Delete(book)
        Invoke(top, "BtnExcel_Click_1", top.BtnExcel, EventArgs.Empty)
        Dim lines() As String = File.ReadAllLines(book)
        ' Three lines, the last starting with row number 1 and a tab and naming Avraham.
        Assert.AreEqual(3, lines.Length)
        StringAssert.StartsWith("1" & vbTab, lines(2))
        StringAssert.Contains("Avraham", lines(2))
    End Sub

    ''' <summary>This month only the Levi wedding by the calendar and Noa's birthday by the Hebrew one: each keeps its own kind.</summary>
    <Test>
    Public Sub MonthEventsNameEachEventByItsOwnKind()
        top = OpenMain()
        ' Every existing birth and wedding date is cleared, so only the rows added below can give
        ' events.
        Exec("UPDATE tbl_user SET userDate = ?", #11/11/1111#) : Exec("UPDATE tbl_fam SET WedDate = ?", #11/11/1111#)
        Dim y As Integer = CInt(DateY), m As Integer = CInt(DateM)
        AddPerson(5, "Noa", "Levi", New Date(y - 20, If(m = 1, 2, 1), 1), 0)
        ' Noa's Gregorian birthday is in another month, but her Hebrew birth number is this
        ' month's 10th, followed by a zero end number.
        Exec("UPDATE tbl_user SET str4 = ? WHERE userid = 5", HebrewDayNumber("10") & "000000000")
        AddFamily(3, "Levi", "Yossi", "Dina", New Date(y - 15, m, 20), 0, 0)
        Login()
        Invoke(top, "btnEngEvents_CheckedChanged_1", top, EventArgs.Empty)
        ' Among the calendar events only the wedding is listed, and it is named as a wedding.
        Assert.AreEqual(1, top.dtg.Rows.Count)
        Assert.AreEqual("Wedding Date", top.dtg(2, 0).Value)
    End Sub

    <Test>
    Public Sub RecentFamiliesListReopensAFamilyAndIsCleared()
        top = OpenMain()
        ' Removing the cache file starts the recent list empty.
        File.Delete(Path.Combine(AppPath, "CachedFams8.dat"))
        Login()
        ' Opening Moshe's family adds it after family 1.
        Invoke(top, "HandleDynamicButtonClick", Ctl("Btn1"), EventArgs.Empty)
        Invoke(top, "BtnShowFamilyList_MouseEnter1", top, EventArgs.Empty)
        Assert.IsTrue(top.PnlCache.Visible)
        Dim names As New List(Of String)
        For Each item As ListViewItem In top.LstFamily.Items
            ' Subitem 1 is the family id and subitem 2 the parents' names.
            names.Add(item.SubItems(1).Text & ":" & item.SubItems(2).Text)
        Next
        Assert.AreEqual({"1:David and Sarah Cohen", "2:Moshe and Rachel Cohen"}, names)
        Dim first As ListViewItem = top.LstFamily.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "1")
        ' Selected and focused, as a click would leave the item.
        first.Selected = True : first.Focused = True
        Invoke(top, "LstFamily_Click", top.LstFamily, EventArgs.Empty)
        Assert.AreEqual("David", Ctl("Btn21").Text)
        Invoke(top, "lblFamilyCacheDel_Click", top, EventArgs.Empty)
        ' The panel is hidden by hand, so the next check tests whether mouse-over shows it again
        ' after clearing.
        top.PnlCache.Visible = False
        Invoke(top, "BtnShowFamilyList_MouseEnter1", top, EventArgs.Empty)
        Assert.IsFalse(top.PnlCache.Visible)
    End Sub

    <Test>
    Public Sub ShowEditSwitchNeedsAnEditLicence()
        top = OpenMain() : Login()
        ' The first click switches to Edit and the button then offers Show. The next click
        ' switches back.
        Invoke(top, "BtnShow_Click_2", top, EventArgs.Empty)
        Assert.AreEqual("Edit", Field(top, "Status"))
        Assert.AreEqual("Show", top.BtnShow.Text)
        Invoke(top, "BtnShow_Click_2", top, EventArgs.Empty)
        Assert.AreEqual("Show", Field(top, "Status"))
        licenseStatus = "noEdit"
        ' Without an edit licence the click leaves Show and says why.
        Invoke(top, "BtnShow_Click_2", top, EventArgs.Empty)
        Assert.AreEqual("Show", Field(top, "Status"))
        Assert.AreEqual("You Dont Have Edit License", top.lblMessage.Text)
    End Sub

    <Test>
    Public Sub ViewOptionsChangeDatesCardSizeAndLanguage()
        top = OpenMain() : Login()
        ' Index 1 of the dates box shows the year alone. Index 1 of the view box selects Big, and
        ' the Hebrew language gives the view names in Hebrew.
        top.CmbDatesShow.SelectedIndex = 1
        Assert.AreEqual("1950", Ctl("Lbl21").Text)
        top.cmbView.SelectedIndex = 1
        Assert.AreEqual("Big", SetSize)
        Assert.AreEqual("David", Ctl("Btn21").Text)
        top.CmbSetLang.SelectedItem = "Heb"
        Assert.AreEqual("Heb", aLang)
        Assert.AreEqual("מלא", top.cmbView.Items(0))
    End Sub

    ''' <summary>Wedding dates stored as frmFamily saves them: in full (code 8) and as month and year (code 6).</summary>
    <Test>
    Public Sub WeddingDateFollowsTheDateFormatOfTheViewTabAndOfSettings()
        top = OpenMain()
        ' Code 8 marks family 1's wedding as full and code 6 marks family 2's as month and year.
        Exec("UPDATE tbl_fam SET var4 = CASE famid WHEN 1 THEN '8' ELSE '6' END")
        ' Language Eng is stored and SetaLang follows aLang before login.
        Exec("UPDATE tbl_sys SET var1 = 'Eng' WHERE sysName = 'Lang'") : SetaLang = aLang
        Login()
        top.CmbDatesShow.SelectedIndex = 1
        Assert.AreEqual("Merried In: 1973", Field(top, "lblParentDate").Text)
        Dim settings As New frmSettings
        settings.Show()
        ' Saving English full dates in Settings turns the same label into 01/06/1973.
        settings.RbtnEngFull.Checked = True
        Invoke(settings, "BtnSave_Click", settings, EventArgs.Empty)
        Assert.AreEqual("Merried In: 01/06/1973", Field(top, "lblParentDate").Text)
        Invoke(top, "HandleDynamicButtonClick", Ctl("Btn1"), EventArgs.Empty)
        ' Family 2, coded month and year, shows only 2000 in the year-only view.
        top.CmbDatesShow.SelectedIndex = 1
        Assert.AreEqual("Merried In: 2000", Field(top, "lblParentDate").Text)
    End Sub

    ''' <summary>From David and Sarah (1973) to Moshe and Rachel (2000) in a Hebrew format, then back to David and Sarah, left with no wedding date.</summary>
    <Test>
    Public Sub WeddingLinesShowTheShownFamilysDateOrNothing()
        ' ShowHebDates is set before OpenMain so the window opens with Hebrew dates enabled.
        ShowHebDates = "True" : top = OpenMain()
        Exec("UPDATE tbl_fam SET var4 = '8'") : Login()
        top.CmbDatesShow.SelectedIndex = 1
        Invoke(top, "HandleDynamicButtonClick", Ctl("Btn1"), EventArgs.Empty)
        top.CmbDatesShow.SelectedIndex = 3
        Assert.AreEqual("15/08/2000", Field(top, "LblDateHeb").Text)
        ' Family 1's wedding is cleared with code 1 before moving back, so its line must end empty
        ' rather than keep family 2's date.
        Exec("UPDATE tbl_fam SET WedDate = ?, var4 = '1' WHERE famid = 1", #11/11/1111#)
        Invoke(top, "BtnFamMoveMinus_Click_1", top.BtnFamMoveMinus, EventArgs.Empty)
        top.CmbDatesShow.SelectedIndex = 1
        Assert.AreEqual("", Field(top, "lblParentDate").Text)
    End Sub

    <Test>
    Public Sub MusicMuteButtonPlaysAgainAndVolumeFollowsTheBar()
        top = OpenMain("song.mp3") : Login()
        Dim mp3 As frmMp3 = Global.FamilyBookPro.My.MyProject.Forms.frmMp3
        Assert.IsTrue(top.BtnMute.Visible)
        ' Mute hides its button, and playback is running afterwards.
        Invoke(top, "BtnMute_Click", top.BtnMute, EventArgs.Empty)
        Assert.IsFalse(top.BtnMute.Visible)
        Assert.AreEqual(WMPLib.WMPPlayState.wmppsPlaying, mp3.MediaAudio.playState)
        ' Bar position 4 gives volume 40, ten per step.
        top.TrackBar1.Value = 4
        Invoke(top, "TrackBar1_Scroll_1", top.TrackBar1, EventArgs.Empty)
        Assert.AreEqual(40, mp3.MediaAudio.settings.volume)
    End Sub

    <Test>
    Public Sub AboutPanelShowsTheProgramAndEndAsksForASecondClick()
        top = OpenMain() : Login()
        Invoke(top, "BtnAbout2_Click", top, EventArgs.Empty)
        Assert.IsTrue(top.PnlMyFamilyApps.Visible)
        Assert.AreEqual("FamilyBookPro", top.lblAbout3.Text)
        ' One End click only asks for a second one and sets endApprove.
        Invoke(top, "BtnEnd_Click_2", top, EventArgs.Empty)
        Assert.AreEqual("To Close the Application" & vbCrLf & "Press Again", top.lblMessage.Text)
        Assert.IsTrue(Field(top, "endApprove"))
    End Sub

    <Test>
    Public Sub AboutLinksToMailAndSiteLeaveTheProgramRunning()
        top = OpenMain() : Login()
        For Each link As String In {"LinkLabel2_LinkClicked", "LinkLabel1_LinkClicked", "lLblEmail_LinkClicked_2", "lLblWedSite_LinkClicked_2"}
            ' Each link handler must not throw when given an empty link.
            Assert.DoesNotThrow(Sub() Invoke(top, link, top, New LinkLabelLinkClickedEventArgs(Nothing)), link)
        Next
    End Sub

    ''' <summary>The second click on End and closing the window run End, so each runs in a child test run (EndInChildRun).</summary>
    <TestCase("BtnEnd"), TestCase("Close")>
    Public Sub EndOnSecondClickAndClosingTheWindowStopTheProgram(ByVal how As String)
        ' The mark file in the temp folder records how far the child got.
        Dim mark As String = Path.Combine(Path.GetTempPath(), "fb-end-" & how & ".txt")
        File.Delete(mark)
        Dim console As String = Environment.GetCommandLineArgs()(0) ' the console runs the tests in its own process
        ' Ending runs End, so a second console process runs only EndInChildRun; FB_END carries the
        ' way to end and the mark path.
        Dim child As New ProcessStartInfo("mono", """" & console & """ """ & GetType(MainWindowTests).Assembly.Location & """ --where ""method == EndInChildRun"" --noresult")
        child.UseShellExecute = False
        child.RedirectStandardOutput = True
        child.EnvironmentVariables("FB_END") = how & "|" & mark
        Using p As Process = Process.Start(child)
            p.StandardOutput.ReadToEnd()
            p.WaitForExit()
        End Using
        ' The child writes "open" before the ending step and appends " still" after it, so "open"
        ' alone shows the step stopped the process.
        Assert.AreEqual("open", File.ReadAllText(mark))
    End Sub

    <Test, Explicit("runs inside EndOnSecondClickAndClosingTheWindowStopTheProgram's child test run")>
    Public Sub EndInChildRun()
        Dim args() As String = Environment.GetEnvironmentVariable("FB_END").Split("|"c)
        top = OpenMain() : Login()
        ' The first End click arms the second.
        If args(0) = "BtnEnd" Then Invoke(top, "BtnEnd_Click_2", top, EventArgs.Empty)
        File.WriteAllText(args(1), "open")
        If args(0) = "BtnEnd" Then Invoke(top, "BtnEnd_Click_2", top, EventArgs.Empty) Else top.Close()
        File.AppendAllText(args(1), " still")
    End Sub

    <Test>
    Public Sub ColourChoiceRecoloursTheCardPanel()
        top = OpenMain() : Login()
        ' The dialog starts on orange, so accepting it chooses orange.
        top.ColorDialog1.Color = Color.Orange
        Dim before As Integer = top.PnlSet.BackColor.ToArgb()
        ' AcceptingDialog presses the dialog's default button while the handler waits.
        AcceptingDialog(top, "BtnChangeColor_Click_1")
        Assert.AreEqual(Color.Orange.ToArgb(), ColorSelectInt)
        Assert.AreNotEqual(before, top.PnlSet.BackColor.ToArgb())
    End Sub


    ''' <summary>Moshe and Rachel with fourteen children, shown beside Moshe's brother Aharon and Rachel's sister Leah (tbl_fam imaid 3).</summary>
    <Test>
    Public Sub FamilyOfManyChildrenOpensBesideTheParentsBrothersAndSisters()
        top = OpenMain()
        ' Aharon is family 1's second child, with no family of his own.
        AddPerson(5, "Aharon", "Cohen", #4/4/1978#, 1) : Place(1, 5, 2, 0)
        AddPerson(6, "Yaakov", "Levi", #1/1/1950#, 1) : AddPerson(7, "Miriam", "Levi", #1/1/1952#, 0) : AddPerson(8, "Leah", "Levi", #5/5/1979#, 0)
        AddFamily(3, "Levi", "Yaakov", "Miriam", #6/1/1974#, 2, 0)
        ' Family 3 has Rachel as child 1, heading family 2, and Leah as child 2.
        Place(3, 6, 21, 3) : Place(3, 7, 22, 3) : Place(3, 4, 1, 2) : Place(3, 8, 2, 0)
        For i As Integer = 1 To 14
            ' Fourteen children fill family 2's slots 1 to 14.
            AddPerson(10 + i, "Child" & i, "Cohen", #1/1/2001#, 1) : Place(2, 10 + i, i, 0)
        Next
        Exec("UPDATE tbl_fam SET ChildNum = 2 WHERE famid = 1")
        ' ChildNum matches the placed children, and family 2 points to family 3 through imaid and
        ' imaGrosa.
        Exec("UPDATE tbl_fam SET ChildNum = 14, imaid = 3, imaGrosa = 3 WHERE famid = 2")
        Login()
        Invoke(top, "HandleDynamicButtonClick", Ctl("Btn1"), EventArgs.Empty)
        Assert.AreEqual("Moshe", Ctl("Btn21").Text)
        Assert.AreEqual("Child14", Ctl("Btn14").Text)
    End Sub

    <TearDown>
    Public Sub Close()
        If top IsNot Nothing Then top.Dispose()
        ' A disposed My.Forms default instance is created anew on next access, so the next
        ' OpenMain gets fresh forms.
        Global.FamilyBookPro.My.MyProject.Forms.frmMp3.Dispose()
    End Sub

End Class
