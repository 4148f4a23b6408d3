Imports FamilyBookPro

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class MainWindowTests

    Private top As frmTop

    ''' <summary>Runs SQL with parameters on the test database.</summary>
    Friend Shared Sub Exec(ByVal sqlText As String, ParamArray values() As Object)
        Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(FBFileLocation, "FamilyBookDataBase.mdb"))
            c.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sqlText, c)
                For Each v As Object In values
                    cmd.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = v})
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Friend Shared Sub AddPerson(ByVal id As Integer, ByVal name As String, ByVal fam As String, ByVal born As Date, ByVal son As Integer)
        Exec("INSERT INTO tbl_user VALUES (?,?,'','',?,'','','',?,?,?,?,'0',?,'0','','','','','0','0','0','0','0','','')",
             id, name, fam, born, #11/11/1111#, #11/11/1111#, #11/11/1111#, son)
    End Sub

    Friend Shared Sub AddFamily(ByVal id As Integer, ByVal fam As String, ByVal father As String, ByVal mother As String, ByVal wed As Date, ByVal children As Integer, ByVal abaGaros As Integer)
        Exec("INSERT INTO tbl_fam VALUES (?,?,?,?,'',?,?,'0',0,?,0,0,'0','0','0','','1','0','9','0')",
             id, fam, father, mother, wed, children, abaGaros)
    End Sub

    Friend Shared Sub Place(ByVal famid As Integer, ByVal userid As Integer, ByVal cnumber As Integer, ByVal ownFam As Integer)
        Exec("INSERT INTO tbl_child_fam (famid, userid, cnumber, loadcfamid, str1, str2, str3, str4, var1, var2, var3, var4) VALUES (?,?,?,?,'0','0','0','0','1','0','0','0')", famid, userid, cnumber, ownFam)
    End Sub

    ''' <summary>Two linked families: David and Sarah Cohen with their son Moshe, and Moshe's own family.</summary>
    Friend Shared Sub TwoFamilies()
        AddPerson(1, "David", "Cohen", #3/5/1950#, 1)
        AddPerson(2, "Sarah", "Cohen", #7/20/1952#, 0)
        AddPerson(3, "Moshe", "Cohen", #1/10/1975#, 1)
        AddPerson(4, "Rachel", "Cohen", #2/14/1977#, 0)
        AddFamily(1, "Cohen", "David", "Sarah", #6/1/1973#, 1, 0)
        AddFamily(2, "Cohen", "Moshe", "Rachel", #8/15/2000#, 0, 1)
        Place(1, 1, 21, 1) : Place(1, 2, 22, 1) : Place(1, 3, 1, 2)
        Place(2, 3, 21, 2) : Place(2, 4, 22, 2)
    End Sub

    ''' <summary>Opens the main window as frmFirst's Timer1 does, with the globals a trial start sets.</summary>
    Friend Shared Function OpenMain() As frmTop
        TestDb.FreshDatabase()
        GetSystemDateFormat()
        Dim today As String = If(DateStrFormatM.StartsWith("s"), "MM/dd/yyyy", "dd/MM/yyyy")
        DateCurrent = Date.Today : DateCurrentStr = Format(DateCurrent, today)
        DateD = Mid(DateCurrentStr, If(today(0) = "M"c, 4, 1), 2) : DateM = Mid(DateCurrentStr, If(today(0) = "M"c, 1, 4), 2) : DateY = Mid(DateCurrentStr, 7, 4)
        GetApplicationInfo()
        aLang = "Eng" : lblAppStr = "FamilyBookPro" : licenseStatus = "yeEdit" : UserLicense = "" : DBWrite = True : PasswordIsSet = True : adminPassword = ""
        TwoFamilies()
        Dim f As New frmTop
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <TearDown>
    Public Sub Close()
        If top IsNot Nothing Then top.Dispose()
    End Sub

    <Test>
    Public Sub Explore()
        top = OpenMain()
        StartFamId = 1 : StartFamName = "Cohen" : SetSize = "Full"
        Invoke(top, "BtnPassword_Click_4", top, EventArgs.Empty)
        Application.DoEvents()
        top.Refresh()
        Dim bmp As New Bitmap(top.Width, top.Height)
        top.DrawToBitmap(bmp, New Rectangle(0, 0, top.Width, top.Height))
        bmp.Save("/tmp/top1.png")
    End Sub
End Class
