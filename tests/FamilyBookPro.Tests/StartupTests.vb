Imports FamilyBookPro

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class StartupTests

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
