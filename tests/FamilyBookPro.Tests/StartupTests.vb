Imports FamilyBookPro

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class StartupTests

    ''' <summary>
    ''' Starts the program as My.Application does (its main form frmFirst) from a folder holding a
    ''' fresh FBFiles and FamilyBookConfig.ini, answers the first-run language dialog with a click,
    ''' and returns the main window once it shows.
    ''' </summary>
    Friend Shared Function StartProgram() As frmTop
        If closer IsNot Nothing Then closer.Dispose()
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            f.Dispose()
        Next
        Dim fbFiles As String = TestDb.FreshDatabase()
        Dim folder As String = Path.GetDirectoryName(fbFiles)
        File.WriteAllText(Path.Combine(folder, "FamilyBookConfig.ini"), "[Default]" & vbLf & "FBFileLocation=" & fbFiles & vbLf)
        Environment.CurrentDirectory = folder
        aLang = ""
        Dim answer As New Timer With {.Interval = 300}
        AddHandler answer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms
                                        If TypeOf f Is frmFirstLang AndAlso f.Visible Then DirectCast(f, frmFirstLang).BtnLangEng.PerformClick() : Exit For
                                    Next
                                End Sub
        answer.Start()
        Global.FamilyBookPro.My.MyProject.Forms.frmFirst.Show()
        Dim until As Date = Now.AddSeconds(60)
        Do While Now < until
            Application.DoEvents()
            For Each f As Form In Application.OpenForms
                If TypeOf f Is frmTop AndAlso f.Visible Then answer.Stop() : Return DirectCast(f, frmTop)
            Next
            Threading.Thread.Sleep(20)
        Loop
        answer.Stop()
        Return Nothing
    End Function

    Private Shared closer As Timer

    ''' <summary>Closes each modal dialog the program opens while running, and returns their types.</summary>
    Friend Shared Function CloseDialogs() As List(Of Type)
        Dim shown As New List(Of Type)
        closer = New Timer With {.Interval = 300}
        AddHandler closer.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal Then shown.Add(f.GetType()) : f.Close() : Exit For
                               Next
                           End Sub
        closer.Start()
        Return shown
    End Function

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
