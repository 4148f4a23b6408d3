Imports FamilyBookPro

<TestFixture, Category("ProgramStart"), Apartment(Threading.ApartmentState.STA)>
Public Class StartupTests
    Inherits ProgramTests

    <TestCase("he-IL"), TestCase("en-US")>
    Public Sub FirstStartAsksTheLanguageAndOpensTheLogin(ByVal culture As String)
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
        Dim top As frmTop = StartProgram()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("he-IL")
        Assert.IsNotNull(top, "the main window did not open")
        Assert.AreEqual("Eng", aLang)
        Assert.AreEqual("Eng", TestDb.Scalar("SELECT var1 FROM tbl_sys WHERE sysName = 'Lang'"))
        Assert.IsTrue(top.txtPassword.Visible, "login password box")
        Assert.Greater(top.txtPassword.Height, 0, "login password box")
        Assert.AreEqual("yeEdit", licenseStatus)
    End Sub

    <Test>
    Public Sub FirstPasswordBecomesTheAdminPasswordAndTheFirstFamilyFormOpens()
        Dim top As frmTop = StartProgram()
        Dim dialogs As List(Of Type) = CloseDialogs()
        top.txtPassword.Text = "abc1"
        top.BtnPassword.PerformClick()
        Assert.AreEqual("abc1", TestDb.Scalar("SELECT var5 FROM tbl_sys WHERE sysName = 'Password'"))
        Assert.AreEqual("abc1", adminPassword)
        CollectionAssert.AreEqual({GetType(frmMsgbox), GetType(frmFamily)}, dialogs)
        Assert.AreEqual("AddFirstFamily", FormFocusFamily)
    End Sub

    <Test>
    Public Sub SecondStartGoesToTheLoginAndThenTheStartFamily()
        Dim top As frmTop = StartProgram()
        Assert.IsTrue(languageAsked)
        CloseDialogs()
        top.txtPassword.Text = "abc1"
        top.BtnPassword.PerformClick()
        StopClosingDialogs()
        aLang = "Eng" : resetEditUser()
        Dim levi As Integer = FamilyTests.AddFamily("David", "Sara", "Levi", "Dan")
        ' The start family as frmSettings' Save stores it.
        StartFamId = levi : StartFamName = "Levi"
        UpdateApplicationInfo()
        StopClosingDialogs()

        top = StartProgram(FBFileLocation)
        Assert.IsFalse(languageAsked)
        CloseDialogs()
        top.txtPassword.Text = "abc1"
        top.BtnPassword.PerformClick()
        Assert.AreEqual(levi, loadedFamId)
        Assert.AreEqual("Dan", top.Controls.Find("Btn1", True)(0).Text)
    End Sub

    <Test>
    Public Sub IniFileWritesAndReadsBackItsOwnFile()
        Dim folder As String = Path.GetDirectoryName(TestDb.FreshDatabase())
        Dim ini As New IniFile(Path.Combine(folder, "FamilyBookConfig.ini"))
        IniPathNew = Path.Combine(folder, "other.ini")
        ini.WriteValue("Default", "FBFileLocation", "/x/FBFiles")
        ini.WriteValue("Default", "FB_ViewFileLocation", "/y")
        ini.WriteValue("Default", "FBFileLocation", "/z/FBFiles")
        Assert.AreEqual("/z/FBFiles", ini.ReadValue("Default", "FBFileLocation"))
        Assert.AreEqual("/y", ini.ReadValue("Default", "FB_ViewFileLocation"))
        Assert.AreEqual("", ini.ReadValue("Default", "FBPicExploreLocation"))
        Assert.IsFalse(File.Exists(IniPathNew))
    End Sub
End Class
