Imports FamilyBookPro

''' <summary>
''' Checks the settings forms against a fresh database by calling their private handlers through
''' TestDb.Invoke instead of showing them, then checking either the tbl_sys rows or the globals that
''' NextStart reloads the way a later start does. The database and the program's module-level
''' globals (aLang, StartFamId, colours and others) are shared by all tests, so a test must call
''' NextStart after a save before it asserts on globals. Tests that save a start picture depend on a
''' timer that closes the loader form. The fixture runs on an STA thread because it builds WinForms
''' forms.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SettingsTests

    ''' <summary>A fresh database with the rows frmFirst's first start adds (writeTblSysFix), read back as the next start does.</summary>
    <SetUp>
    Public Sub FirstStart()
        TestDb.FreshDatabase()
        ' The string is split on spaces into name=value pairs, so no value may hold a space or a
        ' second '='. "PicTiming=3", for example, sets TblSysFixStr to "PicTiming" and TblSysVar1
        ' to "3" before writeTblSysFix runs.
        For Each row As String In ("DateSyntax=0 ShowHebDates=True StartFamId=0 ViewStyle=Full PicTiming=3 ShowUserPicInFam=True " &
                                   "UserBigPic=True ChangeUserPic=True ShowEvents=EngEvents CopyPicBackup=True ColorSet=True").Split(" "c)
            TblSysFixStr = row.Split("="c)(0) : TblSysVar1 = row.Split("="c)(1)
            writeTblSysFix()
        Next
        ' The Lang row is set to Eng here, so NextStart loads aLang as Eng and a test that never
        ' touches the language can expect Eng back.
        TestDb.Scalar("UPDATE tbl_sys SET var1 = 'Eng' WHERE sysName = 'Lang'")
        UserDeployNotSetYet = False
        NextStart()
    End Sub

    ''' <summary>What frmFirst's Loader reads of the settings.</summary>
    Private Sub NextStart()
        ' GetApplicationInfo reloads every setting from tbl_sys into the globals. The lines that
        ' follow copy the frmFirst Loader steps: they take the language and force left-to-right
        ' layout.
        GetApplicationInfo()
        SetaLang = aLang
        aLangRtl = False
        ColorSelectInt = ColorSelectIntSet
        ' A colour selection of 0 falls back to DefColor, as at a real start.
        If ColorSelectInt = 0 Then DefColor()
    End Sub

    Private Function OpenSettings() As frmSettings
        Dim f As New frmSettings
        ' The Load handler is invoked without showing the form, so its controls are filled from
        ' the globals that NextStart loaded.
        TestDb.Invoke(f, "frmSettings_Load", f, EventArgs.Empty)
        Return f
    End Function

    <Test>
    Public Sub SaveStoresTheSettingsForTheNextStart()
        Dim f As frmSettings = OpenSettings()
        f.RbtnEngYear.Checked = True
        f.CmbView.Text = "Big"
        f.ChkShowUserBigPic.Checked = False
        f.ChkPlayMusic.Checked = True
        f.CmbVolume.Text = "7"
        ' Save writes the controls to tbl_sys, and NextStart reads them back. RbtnEngYear returns
        ' as DateSyntaxInt 1 and the volume text "7" returns as MusicVolume 7. The language was
        ' never touched, so it must stay Eng.
        TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
        NextStart()
        Assert.AreEqual(1, DateSyntaxInt)
        Assert.AreEqual("Big", SetSize)
        Assert.AreEqual("False", UserBigPic)
        Assert.IsTrue(playMusic)
        Assert.AreEqual("7", MusicVolume.ToString())
        Assert.AreEqual("Eng", aLang)
    End Sub

    <Test>
    Public Sub SaveStoresTheChosenStartLanguageAndRemovedStartFamily()
        ' A start family with id 5 and name Cohen gives the delete button something to clear.
        ' After the save the two values must come back as 0 and "".
        TestDb.Scalar("UPDATE tbl_sys SET var1 = '5', var2 = 'Cohen' WHERE sysName = 'StartFamId'")
        NextStart()
        Dim f As frmSettings = OpenSettings()
        TestDb.Invoke(f, "BtnDelStartFam_Click", f, EventArgs.Empty)
        f.RbtnHeb.Checked = True
        ' frmTop is not loaded in tests, so its refresh after a language change fails; the save has run by then.
        Try
            TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
        Catch ex As Reflection.TargetInvocationException When TypeOf ex.InnerException Is NullReferenceException
        End Try
        NextStart()
        Assert.AreEqual("Heb", aLang)
        Assert.AreEqual(0, StartFamId)
        Assert.AreEqual("", StartFamName)
    End Sub

    <Test>
    Public Sub SaveWithoutANewColourKeepsTheCustomColour()
        ' A custom colour is written straight into var2. A save that changes only an unrelated
        ' checkbox must leave that text unchanged.
        TestDb.Scalar("UPDATE tbl_sys SET var2 = '-65536' WHERE sysName = 'ColorSet'")
        NextStart()
        Dim f As frmSettings = OpenSettings()
        f.ChkShowUserBigPic.Checked = False
        TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
        Assert.AreEqual("-65536", TestDb.Scalar("SELECT var2 FROM tbl_sys WHERE sysName = 'ColorSet'"))
    End Sub

    <Test>
    Public Sub SaveWithoutStartMusicKeepsNoStartMusic()
        Dim f As frmSettings = OpenSettings()
        f.ChkShowUserBigPic.Checked = False
        TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
        NextStart()
        ' "Non" is what a start with no music reads back. Saving without choosing music must keep
        ' it.
        Assert.AreEqual("Non", DefMusicPlay)
    End Sub

    Private Function Sys(ByVal name As String, ByVal column As String) As Object
        ' The name and column are spliced into the SQL text, so this helper is only called with
        ' the fixed sysName and column names used in these tests.
        Return TestDb.Scalar("SELECT " & column & " FROM tbl_sys WHERE sysName = '" & name & "'")
    End Function

    <Test>
    Public Sub HomePageTitlesGoToTheirLanguagesColumnAndTheNextStartShowsThem()
        ' The same form saves once per language, and the column depends on aLang: Heb goes into
        ' var1 and Eng into var3, as the assertions after the loop show.
        For Each lang As String In {"Eng", "Heb"}
            aLang = lang
            Dim f As New frmHomePageSettings
            TestDb.Invoke(f, "frmHomePageSettings_Load", f, EventArgs.Empty)
            f.txtWellcome1.Text = lang & " title"
            f.txtDeployUser.Text = "Dan"
            TestDb.Invoke(f, "BtnSaveOrEdit_Click", f, EventArgs.Empty)
            Assert.AreEqual(lang & " title", f.txtWellcome1.Text)
        Next
        Assert.AreEqual("Heb title", Sys("TitleTop", "var1"))
        Assert.AreEqual("Eng title", Sys("TitleTop", "var3"))
        aLang = "Eng"
        Dim again As New frmHomePageSettings
        TestDb.Invoke(again, "frmHomePageSettings_Load", again, EventArgs.Empty)
        ' Loading again in English must show the var3 title, not the Hebrew one in var1.
        Assert.AreEqual("Eng title", again.txtWellcome1.Text)
        NextStart()
        Assert.AreEqual("Heb title", lblWelcomeStr)
        Assert.AreEqual("Eng title", lblWelcomeStrEng)
        Assert.AreEqual("Dan", lblDeployUserStr)
    End Sub

    <Test>
    Public Sub HomePageShowsDataSavedOnlyAfterTheSave()
        Dim f As New frmHomePageSettings
        TestDb.Invoke(f, "frmHomePageSettings_Load", f, EventArgs.Empty)
        ' With tbl_sys dropped the save's write fails and the handler throws. The message label
        ' must not say "Data Saved" for a write that never happened.
        TestDb.Scalar("DROP TABLE tbl_sys")
        Assert.That(Sub() TestDb.Invoke(f, "BtnSaveOrEdit_Click", f, EventArgs.Empty), Throws.Exception)
        Assert.AreNotEqual("Data Saved", f.lblMessage.Text)
    End Sub

    <Test>
    Public Sub DeployTextsAreKeptInColumnThreeAndShownAgain()
        Dim f As New frmDeploy
        TestDb.Invoke(f, "frmDeploy_Load", f, EventArgs.Empty)
        f.txtWellcome1.Text = "For the cousins"
        f.txtDeployUser.Text = "Dan"
        f.ChkPasswordMust.Checked = True
        f.txtUserPassword.Text = "pw"
        TestDb.Invoke(f, "BtnSaveOrEdit_Click", f, EventArgs.Empty)
        ' The deploy title goes into var2 of TitleTop, and var1 is set to "0". The password flag
        ' lands in var2 of the Password row and the text in var6. Exactly one UserDeploySet row
        ' must exist after one save.
        Assert.AreEqual("For the cousins", Sys("TitleTop", "var2"))
        Assert.AreEqual("0", Sys("TitleTop", "var1"))
        Assert.AreEqual("1", Sys("Password", "var2"))
        Assert.AreEqual("pw", Sys("Password", "var6"))
        Assert.AreEqual(1L, TestDb.Scalar("SELECT COUNT(*) FROM tbl_sys WHERE sysName = 'UserDeploySet'"))
        ' A new form reloads from the database, so the saved texts must come back into its boxes.
        f = New frmDeploy
        TestDb.Invoke(f, "frmDeploy_Load", f, EventArgs.Empty)
        Assert.AreEqual("For the cousins", f.txtWellcome1.Text)
        Assert.AreEqual("Dan", f.txtDeployUser.Text)
    End Sub

    <Test>
    Public Sub DeployStartsFromTheHomePageTitlesOfTheLanguageInUse()
        For Each lang As String In {"Eng", "Heb"}
            aLang = lang
            ' The UserDeploySet row is removed so frmDeploy loads as if never set. Loading alone
            ' then copies the current language's home-page title into TitleTop var2.
            TestDb.Scalar("DELETE FROM tbl_sys WHERE sysName = 'UserDeploySet'")
            Dim home As New frmHomePageSettings
            TestDb.Invoke(home, "frmHomePageSettings_Load", home, EventArgs.Empty)
            home.txtWellcome1.Text = lang & " title"
            TestDb.Invoke(home, "BtnSaveOrEdit_Click", home, EventArgs.Empty)
            Dim f As New frmDeploy
            TestDb.Invoke(f, "frmDeploy_Load", f, EventArgs.Empty)
            Assert.AreEqual(lang & " title", f.txtWellcome1.Text)
            Assert.AreEqual(lang & " title", Sys("TitleTop", "var2"))
        Next
    End Sub

    <Test>
    Public Sub ManageDbDeletesOnlyThePictureRowsWhoseFileIsMissing()
        ' Only here.jpg exists on disk, while gone.jpg and lost.jpg have rows but no file.
        File.WriteAllText(Path.Combine(FBPicFolderLocation, "here.jpg"), "x")
        TestDb.Scalar("INSERT INTO tbl_pic (picname) VALUES ('gone.jpg'), ('here.jpg'), ('lost.jpg')")
        Dim f As New frmManageDb
        f.Show()
        f.btnPicNoLink.PerformClick()
        f.BtnDelMissingPic.PerformClick()
        Assert.AreEqual({"gone.jpg", "lost.jpg"}, f.LstMissingPic.Items)
        f.BtnDel.PerformClick()
        ' group_concat joins the remaining names into one string, so a single "here.jpg" means
        ' only the two rows without files were deleted.
        Assert.AreEqual("here.jpg", TestDb.Scalar("SELECT group_concat(picname) FROM tbl_pic"))
        f.Dispose()
    End Sub

    ' A search that finds every file again takes Delete away, so the earlier list deletes nothing.
    <Test>
    Public Sub ManageDbDeletesNothingAfterASearchThatFindsEveryFile()
        TestDb.Scalar("INSERT INTO tbl_pic (picname) VALUES ('back.jpg')")
        Dim f As New frmManageDb
        f.Show()
        f.btnPicNoLink.PerformClick()
        f.BtnDelMissingPic.PerformClick()
        ' The file is created between the two searches, so the second search finds every file.
        File.WriteAllText(Path.Combine(FBPicFolderLocation, "back.jpg"), "x")
        f.BtnDelMissingPic.PerformClick()
        f.BtnDel.PerformClick()
        Assert.AreEqual("back.jpg", TestDb.Scalar("SELECT group_concat(picname) FROM tbl_pic"))
        f.Dispose()
    End Sub

    <Test>
    Public Sub ManageFilesShowsTheFolderSizesAndKeepsTheBackupSetting()
        ' New Byte(n - 1) holds n bytes, so this writes 3 × 1024 × 1024 = 3,145,728 bytes and the
        ' folder size label reads 3M.
        File.WriteAllBytes(Path.Combine(FBPicFolderLocation, "a.jpg"), New Byte(3 * 1024 * 1024 - 1) {})
        Dim f As New FrmFileSet
        TestDb.Invoke(f, "FrmFileSet_Load", f, EventArgs.Empty)
        f.BtnPic.Checked = True
        StringAssert.Contains("There is 1 Pictures", f.LblFilesCount.Text)
        StringAssert.EndsWith(": 3M", f.lblFolderSize.Text)
        StringAssert.EndsWith("G", f.lblCSize.Text)
        ' lblCSize holds the disk's total size and lblCTotle its free space.
        Assert.AreEqual({"Disk Size", "Free Space"}, {f.lblCSizeTxt.Text, f.lblCTotleTxt.Text})
        f.chkCopyPicBackup.Checked = False
        ' Setting Checked in code does not raise Click, so the click handler is invoked by hand
        ' before the save.
        TestDb.Invoke(f, "chkCopyPicBackup_Click", f, EventArgs.Empty)
        TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
        Assert.AreEqual("False", Sys("CopyPicBackup", "var1"))
    End Sub
    ''' <summary>Saves the form with a new picture picked (as its Choose button sets it), closing the loader if it stays open.</summary>
    Private Function SaveWithPicture(ByVal f As Form, ByVal w As Integer, ByVal h As Integer) As String
        ' A blank w×h JPEG is written in the folder above FBFiles. The private fields picStartfile
        ' and picChanhed are then set the way the Choose button would set them.
        Dim src As String = Path.Combine(Path.GetDirectoryName(FBFileLocation), "start.jpg")
        Using b As New Bitmap(w, h)
            b.Save(src, Imaging.ImageFormat.Jpeg)
        End Using
        f.GetType().GetField("picStartfile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, src)
        f.GetType().GetField("picChanhed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, True)
        ' A WinForms timer ticks on this thread, so it can only fire while the save is pumping
        ' messages. After 15 s it closes the loader so the test cannot hang.
        Dim t As New Timer With {.Interval = 15000}
        AddHandler t.Tick, Sub() FamilyBookPro.My.MyProject.Forms.loader.Close()
        t.Start()
        TestDb.Invoke(f, "BtnSaveOrEdit_Click", f, EventArgs.Empty)
        t.Stop()
        Return src
    End Function

    ' Job 2: the picked home-page picture is saved by the loader as a 1024x768 JPEG in FBData, its
    ' name stored, and the login screen shows it.
    <Test>
    Public Sub HomePagePictureIsSavedInFBDataAndShownAtLogin()
        Dim f As New frmHomePageSettings
        TestDb.Invoke(f, "frmHomePageSettings_Load", f, EventArgs.Empty)
        SaveWithPicture(f, 40, 30)
        ' A 40×30 source must be stored as FB-HomePage-start.jpg and scaled to 1024×768.
        Assert.AreEqual("FB-HomePage-start.jpg", Sys("PicStart", "var1"))
        Dim saved As String = Path.Combine(FBFileLocation, "FBData", "FB-HomePage-start.jpg")
        Using img As Image = Image.FromFile(saved)
            Assert.AreEqual(New Size(1024, 768), img.Size)
        End Using
        NextStart()
        lblAppStr = "FamilyBookPro"
        Dim top As New frmTop
        ' WaitOnLoad makes the PictureBox load its image synchronously, so Image is set by the
        ' time ShowAppInfo returns.
        top.PicHomePage.WaitOnLoad = True
        TestDb.Invoke(top, "ShowAppInfo")
        Assert.AreEqual(New Size(1024, 768), top.PicHomePage.Image.Size)
        top.Dispose()
    End Sub

    ' Job 3: the handed-out copy's picture is saved in FBData under its own name and kept in column 3.
    <Test>
    Public Sub DeployPictureIsSavedInFBDataAndKeptInColumnThree()
        Dim f As New frmDeploy
        TestDb.Invoke(f, "frmDeploy_Load", f, EventArgs.Empty)
        SaveWithPicture(f, 30, 40)
        Assert.AreEqual("FB-DeployHomePage-start.jpg", Sys("PicStart", "var2"))
        Using img As Image = Image.FromFile(Path.Combine(FBFileLocation, "FBData", "FB-DeployHomePage-start.jpg"))
            ' A 30×40 portrait source comes out at 768×1024, so the saved picture keeps its
            ' orientation.
            Assert.AreEqual(New Size(768, 1024), img.Size)
        End Using
    End Sub

    ' After a start-picture save, Manage Files counts the folders and its loader closes.
    <Test>
    Public Sub ManageFilesOpensAndClosesAfterAStartPictureSave()
        For Each start As Form In {New frmHomePageSettings, New frmDeploy}
            ' Each form's Load handler is named after its type, for example frmDeploy_Load.
            TestDb.Invoke(start, start.GetType().Name & "_Load", start, EventArgs.Empty)
            SaveWithPicture(start, 40, 30)
            Dim hung As Boolean
            Dim t As New Timer With {.Interval = 15000}
            AddHandler t.Tick, Sub()
                                   ' The timer fires only if FrmFileSet_Load leaves the loader
                                   ' open for 15 s. hung then fails the test, and the form's type
                                   ' is given in the failure message.
                                   hung = True
                                   FamilyBookPro.My.MyProject.Forms.loader.Close()
                               End Sub
            t.Start()
            Dim files As New FrmFileSet
            TestDb.Invoke(files, "FrmFileSet_Load", files, EventArgs.Empty)
            t.Stop()
            files.Dispose()
            Assert.IsFalse(hung, start.GetType().Name)
        Next
    End Sub
End Class
