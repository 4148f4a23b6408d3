Imports FamilyBookPro

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SettingsTests

    ''' <summary>A fresh database with the rows frmFirst's first start adds (writeTblSysFix), read back as the next start does.</summary>
    <SetUp>
    Public Sub FirstStart()
        TestDb.FreshDatabase()
        For Each row As String In ("DateSyntax=0 ShowHebDates=True StartFamId=0 ViewStyle=Full PicTiming=3 ShowUserPicInFam=True " &
                                   "UserBigPic=True ChangeUserPic=True ShowEvents=EngEvents CopyPicBackup=True ColorSet=True").Split(" "c)
            TblSysFixStr = row.Split("="c)(0) : TblSysVar1 = row.Split("="c)(1)
            writeTblSysFix()
        Next
        TestDb.Scalar("UPDATE tbl_sys SET var1 = 'Eng' WHERE sysName = 'Lang'")
        NextStart()
    End Sub

    ''' <summary>What frmFirst's Loader reads of the settings.</summary>
    Private Sub NextStart()
        GetApplicationInfo()
        SetaLang = aLang
        aLangRtl = False
        ColorSelectInt = ColorSelectIntSet
        If ColorSelectInt = 0 Then DefColor()
    End Sub

    Private Function OpenSettings() As frmSettings
        Dim f As New frmSettings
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
    Public Sub SaveWithoutANewColourKeepsTheCustomColour()
        TestDb.Scalar("UPDATE tbl_sys SET var2 = '-65536' WHERE sysName = 'ColorSet'")
        NextStart()
        Dim f As frmSettings = OpenSettings()
        f.ChkShowUserBigPic.Checked = False
        TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
        Assert.AreEqual("-65536", TestDb.Scalar("SELECT var2 FROM tbl_sys WHERE sysName = 'ColorSet'"))
    End Sub
End Class
