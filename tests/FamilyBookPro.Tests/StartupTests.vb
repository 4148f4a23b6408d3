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
        ' Both cultures must end with "Eng", in memory and in the 'Lang' row of tbl_sys, so the
        ' language chosen at first start does not follow the thread culture.
        Assert.AreEqual("Eng", aLang)
        Assert.AreEqual("Eng", TestDb.Scalar("SELECT var1 FROM tbl_sys WHERE sysName = 'Lang'"))
        Assert.IsTrue(top.txtPassword.Visible, "login password box")
        ' A visible box can still have no height, so the height check confirms the login box is
        ' really laid out.
        Assert.Greater(top.txtPassword.Height, 0, "login password box")
        Assert.AreEqual("yeEdit", licenseStatus)
        ' Today's Hebrew date, worked out at start in the system's date order, is the one a day-first system gets.
        Dim todayNumber As String = CurrentFullHeberewDateNumber
        GetSystemDateFormat()
        ' DateGtoHFunction reads DateTextGandH, and its result in DateTextGandH is copied into
        ' StrHebrewDateString as HebrewDateToNumber's input; HebrewDateToNumber leaves the number
        ' in FullHeberewDateNumber.
        DateTextGandH = Format(Date.Today, "dd/MM/yyyy") : DateGtoHFunction()
        StrHebrewDateString = DateTextGandH : HebrewDateToNumber()
        Assert.AreEqual(FullHeberewDateNumber, todayNumber)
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
        ' The second start has to find the start family, so the values set above are saved here
        ' before the program starts again.
        UpdateApplicationInfo()
        StopClosingDialogs()

        ' Starting from FBFileLocation reopens the data folder the first start used, which holds
        ' the family added above.
        top = StartProgram(FBFileLocation)
        Assert.IsFalse(languageAsked)
        CloseDialogs()
        top.txtPassword.Text = "abc1"
        top.BtnPassword.PerformClick()
        Assert.AreEqual(levi, loadedFamId)
        ' "Dan" is the last argument given to AddFamily, so the first button shows that name from
        ' the loaded start family.
        Assert.AreEqual("Dan", top.Controls.Find("Btn1", True)(0).Text)
    End Sub

    <Test>
    Public Sub IniFileWritesAndReadsBackItsOwnFile()
        Dim folder As String = Path.GetDirectoryName(TestDb.FreshDatabase())
        Dim ini As New IniFile(Path.Combine(folder, "FamilyBookConfig.ini"))
        ' other.ini must still be missing at the end, so writes go only to the file the IniFile
        ' was built with; a repeated key keeps its last value, and a key never written reads as
        ' "".
        IniPathNew = Path.Combine(folder, "other.ini")
        ini.WriteValue("Default", "FBFileLocation", "/x/FBFiles")
        ini.WriteValue("Default", "FB_ViewFileLocation", "/y")
        ini.WriteValue("Default", "FBFileLocation", "/z/FBFiles")
        Assert.AreEqual("/z/FBFiles", ini.ReadValue("Default", "FBFileLocation"))
        Assert.AreEqual("/y", ini.ReadValue("Default", "FB_ViewFileLocation"))
        Assert.AreEqual("", ini.ReadValue("Default", "FBPicExploreLocation"))
        Assert.IsFalse(File.Exists(IniPathNew))
    End Sub

    ''' <summary>With the data folder moved, the manual search refuses a folder without it, then takes the
    ''' folder that holds it (the folder dialog's answer), and the auto search lists the FBFiles folder
    ''' for the user to pick; each writes the found folder into the ini beside the program and restarts
    ''' the program.</summary>
    <Test>
    Public Sub ManualAndAutoSearchFindTheMovedDataFolderAndRestart()
        Dim folder As String = Path.GetDirectoryName(TestDb.FreshDatabase())
        Dim ini As String = Path.Combine(App_Path(), "FamilyBookConfig.ini")
        ' The real ini beside the program is rewritten by the searches, so its text is kept here
        ' and put back in Finally.
        Dim kept As String = File.ReadAllText(ini)
        WhatMiss = "FBFiles" : lblAppStr = "FamilyBookPro" : aLangTemp = "Eng"
        Dim search As New frmFirsSearch
        ' The private SelectedPath field stands in for the folder dialog's answer.
        Dim chosen As Reflection.FieldInfo = search.GetType().GetField("SelectedPath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Try
            search.Show()
            chosen.SetValue(search, Path.Combine(folder, "Old"))
            TestDb.Invoke(search, "FindPath")
            StringAssert.StartsWith("Application folder was not found", search.lblError.Text)
            chosen.SetValue(search, folder)
            ' Invoke wraps the restart's exception; its TargetSite shows the throw came from
            ' Restart, after the ini was written.
            Dim restart As Exception = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() TestDb.Invoke(search, "FindPath")).InnerException
            Assert.AreEqual("Restart", restart.TargetSite.Name) ' a test run has no program to start again
            Assert.AreEqual(folder & "\FBFiles", New IniFile(ini).ReadValue("Default", "FBFileLocation"))
            search.DirSearch(folder)
            CollectionAssert.Contains(search.ListBox1.Items, Path.Combine(folder, "FBFiles"))
            Assert.Throws(Of NotSupportedException)(Sub() search.ListBox1.SelectedIndex = 0)
            Assert.AreEqual(Path.Combine(folder, "FBFiles"), New IniFile(ini).ReadValue("Default", "FBFileLocation"))
        Finally
            search.Dispose()
            File.WriteAllText(ini, kept)
        End Try
    End Sub
End Class
