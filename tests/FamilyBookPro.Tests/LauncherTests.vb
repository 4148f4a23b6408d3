Imports FamilyBookStart

''' <summary>FamilyBookStart on a handed-out folder: its FBFiles (a fresh database) beside it, the viewer's install folder in the registry.</summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class LauncherTests
    ''' <summary>
    ''' The launcher reads the viewer's install folder from the ViewAppPath value under this key.
    ''' TearDown removes the whole fff tree.
    ''' </summary>
    Private Const Command As String = "HKEY_CLASSES_ROOT\fff\Shell\Open\Command"
    Private folder As String
    Private installed As String

    <SetUp>
    Public Sub SetUp()
        ' folder is the directory holding the fresh database, and an empty install folder is
        ' created inside it for every test.
        folder = Path.GetDirectoryName(TestDb.FreshDatabase())
        installed = Path.Combine(folder, "Family Book View")
        Directory.CreateDirectory(installed)
    End Sub

    <TearDown>
    Public Sub TearDown()
        ' With False, the delete passes when a test never wrote the key.
        Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree("fff", False)
    End Sub

    Private Function Start() As Form1
        Dim f As New Form1
        f.appPath = folder
        ' Runs the load handler on a form pointed at the handed-out folder. The returned form is
        ' then read for its labels and buttons.
        TestDb.Invoke(f, "Form1_Load", f, EventArgs.Empty)
        f.con.Close()
        Return f
    End Function

    Private Sub AssertButtons(ByVal f As Form1, ByVal install As Boolean, ByVal run As Boolean, ByVal update As Boolean)
        ' Comparing the three flags as one array reports all of them when any is wrong.
        Assert.AreEqual({install, run, update}, {f.BtnInstall.Enabled, f.BtnRun.Enabled, f.BtnUpdate.Enabled}, "Install, Run, Update")
    End Sub

    <Test>
    Public Sub StartScreenShowsTheDeployTextsPictureAndLanguageFromTheDatabase()
        TestDb.Scalar("UPDATE tbl_sys SET var1 = 'x', var2 = 'For the cousins' WHERE sysName = 'TitleTop'")
        TestDb.Scalar("UPDATE tbl_sys SET var1 = 'x', var2 = 'Dan' WHERE sysName = 'UserDeploy'")
        TestDb.Scalar("UPDATE tbl_sys SET var1 = 'x', var2 = 'start.jpg' WHERE sysName = 'PicStart'")
        TestDb.Scalar("UPDATE tbl_sys SET var1 = 'Eng' WHERE sysName = 'Lang'")
        ' A 4×4 JPEG named in PicStart is enough for the picture box to be given its path.
        Using b As New Bitmap(4, 4)
            b.Save(Path.Combine(folder, "FBFiles", "FBData", "start.jpg"), Imaging.ImageFormat.Jpeg)
        End Using
        Dim f As Form1 = Start()
        Assert.AreEqual("For the cousins", f.lblWelcomeStr.Text)
        Assert.AreEqual("", f.lblWelcomeStr2.Text)
        Assert.AreEqual("Dan", f.lblDeployUserStr.Text)
        Assert.AreEqual("", f.lblDeployUserCreditStr.Text)
        StringAssert.EndsWith("FBData\start.jpg", f.PicStartDeploy.ImageLocation)
        Assert.AreEqual("Run", f.BtnRun.Text)
    End Sub

    <Test>
    Public Sub ButtonsFollowWhatIsInstalledAndTheSetupVersion()
        ' With no registry value nothing counts as installed, so only Install is offered.
        AssertButtons(Start(), True, False, False)
        Microsoft.Win32.Registry.SetValue(Command, "ViewAppPath", installed)
        Dim version1 As String = GetType(Form1).Assembly.Location
        File.Copy(version1, Path.Combine(installed, "FamilyBookView8.exe"))
        File.Copy(version1, Path.Combine(folder, "FBFiles", "FamilyBookView8Setup.exe"))
        ' Viewer and setup are copies of one file with equal versions, so only Run is offered.
        AssertButtons(Start(), False, True, False)
        ' Overwriting the setup with another assembly gives it a different version, and Update
        ' joins Run.
        File.Copy(GetType(Assert).Assembly.Location, Path.Combine(folder, "FBFiles", "FamilyBookView8Setup.exe"), True)
        AssertButtons(Start(), False, True, True)
    End Sub

    <Test>
    Public Sub UpdateIsOfferedForASetupWithATwoDigitVersion()
        Microsoft.Win32.Registry.SetValue(Command, "ViewAppPath", installed)
        File.Copy(GetType(Assert).Assembly.Location, Path.Combine(installed, "FamilyBookView8.exe")) ' 3.14
        File.Copy(GetType(Microsoft.VisualBasic.Interaction).Assembly.Location, Path.Combine(folder, "FBFiles", "FamilyBookView8Setup.exe")) ' 10.0
        ' As text "10.0" sorts before "3.14", so Update appears only if the versions are compared
        ' as numbers.
        AssertButtons(Start(), False, True, True)
    End Sub

    ''' <summary>
    ''' Each button ends the program (End), so the click runs in a child test run (ClickInChildRun) and
    ''' the program it starts, a script standing in for the viewer or its setup, writes its name and its
    ''' arguments, each after a "|", to started.txt beside it.
    ''' </summary>
    Private Function Click(ByVal button As String, ByVal program As String) As String
        ' The script sets IFS to | so "$*" joins its arguments with |, and appends its path and
        ' arguments as one line. A viewer started with folder\FBFiles writes
        ' viewer|folder\FBFiles.
        File.WriteAllText(program, "#!/bin/sh" & vbLf & "IFS='|'; echo ""$0|$*"" >> ""$(dirname ""$0"")/started.txt""" & vbLf)
        Process.Start("chmod", "+x """ & program & """").WaitForExit()
        Dim console As String = Environment.GetCommandLineArgs()(0) ' the console runs the tests in its own process
        ' Each handler ends the process, so it runs in a second console process that selects only
        ' ClickInChildRun. --noresult stops that process from writing a result file.
        Dim child As New ProcessStartInfo("mono", """" & console & """ """ & GetType(LauncherTests).Assembly.Location & """ --where ""method == ClickInChildRun"" --noresult")
        child.UseShellExecute = False
        child.RedirectStandardOutput = True
        ' One |-separated variable tells the child the folder, the install folder and the handler
        ' to run.
        child.EnvironmentVariables("FB_LAUNCHER_CLICK") = folder & "|" & installed & "|" & button
        Using p As Process = Process.Start(child)
            ' Reading the output to its end before waiting keeps a full pipe from stalling the
            ' child.
            p.StandardOutput.ReadToEnd()
            p.WaitForExit()
        End Using
        Dim started As String = Path.Combine(Path.GetDirectoryName(program), "started.txt")
        ' No file means the click started nothing.
        Return If(File.Exists(started), File.ReadAllText(started).Trim(), "")
    End Function

    ''' <summary>
    ''' Explicit keeps ordinary runs from executing it, since its handler ends the process.
    ''' </summary>
    <Test, Explicit("runs inside Click's child test run")>
    Public Sub ClickInChildRun()
        Dim args() As String = Environment.GetEnvironmentVariable("FB_LAUNCHER_CLICK").Split("|"c)
        Dim f As New Form1
        f.appPath = args(0)
        f.InstalledFolderPath = args(1)
        TestDb.Invoke(f, args(2), f, EventArgs.Empty)
    End Sub

    <Test>
    Public Sub RunStartsTheInstalledViewerWithTheFBFilesPath()
        Dim viewer As String = Path.Combine(installed, "FamilyBookView8.exe")
        Assert.AreEqual(viewer & "|" & folder & "\FBFiles", Click("BtnRun_Click", viewer))
    End Sub

    <Test>
    Public Sub RunFromAFolderWithSpacesGivesTheViewerItsFBFilesPathWhole()
        ' The folder name has a space. If the path were split there, the script would join the
        ' pieces with |, so the expected line proves a single argument.
        folder = Path.Combine(folder, "Family Book Disc")
        Dim viewer As String = Path.Combine(installed, "FamilyBookView8.exe")
        Assert.AreEqual(viewer & "|" & folder & "\FBFiles", Click("BtnRun_Click", viewer))
    End Sub

    <Test>
    Public Sub InstallAndUpdateStartTheSetupOnTheDisc()
        Dim setup As String = Path.Combine(folder, "FBFiles", "FamilyBookView8Setup.exe")
        Assert.AreEqual(setup & "|", Click("BtnInstall_Click", setup))
        ' started.txt is appended to and never cleared between the two clicks, so the Update call
        ' reads the Install line as well as its own.
        Assert.AreEqual(setup & "|" & vbLf & setup & "|", Click("BtnUpdate_Click", setup))
    End Sub
End Class
