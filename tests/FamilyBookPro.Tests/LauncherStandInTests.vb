Imports FamilyBookPro

''' <summary>The programs the code starts, reached through the launcher stand-in beside the exe.</summary>
<TestFixture, Category("ProgramStart"), Apartment(Threading.ApartmentState.STA)>
Public Class StartedProgramsTests
    Inherits ProgramTests

    Friend Shared Function Started() As String
        ' The program records its start in started.txt beside the tests. Started polls every 100
        ' ms for up to 20 seconds, then waits 300 ms more so the write can finish; if the file
        ' never appears, ReadAllText throws.
        Dim file As String = Path.Combine(TestContext.CurrentContext.TestDirectory, "started.txt")
        Dim until As Date = Now.AddSeconds(20)
        Do Until IO.File.Exists(file) OrElse Now > until
            Threading.Thread.Sleep(100)
        Loop
        Threading.Thread.Sleep(300)
        Return IO.File.ReadAllText(file).Trim()
    End Function

    <SetUp>
    Public Sub ForgetEarlierStarts()
        ' Deleting the previous record keeps Started from returning it, and File.Delete does
        ' nothing when the file is absent.
        IO.File.Delete(Path.Combine(TestContext.CurrentContext.TestDirectory, "started.txt"))
    End Sub

    <Test>
    Public Sub CalendarStartsWithTheArgumentsTheCodeBuilds()
        Dim top As frmTop = StartProgram()
        ' Started from its own folder, as the README's start command does.
        AppPath = TestContext.CurrentContext.TestDirectory
        Environment.CurrentDirectory = AppPath
        TestDb.Invoke(top, "BtnCalendar_Click_1", top, EventArgs.Empty)
        ' The calendar must get the language, database location, licence status, program name,
        ' DayTimeCache and date-order code, in that order.
        Assert.AreEqual("FamilyBookCalendar.exe Eng " & FBFileLocation & " yeEdit FamilyBookPro " & DayTimeCache & " " & DateStrFormatM, Started())
    End Sub

    <Test>
    Public Sub MusicFolderOpensInTheFileManager()
        StartProgram()
        Environment.CurrentDirectory = TestContext.CurrentContext.TestDirectory
        Using f As New frmSettings
            f.Show()
            f.BtnMusicFolderShow.PerformClick()
        End Using
        ' The folder arrives whole, by the system's separator.
        Assert.AreEqual("explorer.exe " & FBMp3FolderLocation.Replace("\", "/"), Started())
    End Sub
End Class
