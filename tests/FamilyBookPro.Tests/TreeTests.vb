Imports FamilyBookPro

''' <summary>
''' Family trees and PowerPoint exports. A family of two grandparents (family 1), their son and
''' his wife (family 2, linked to family 1 as the father's parents) with two children, and the
''' first child's own family (3) with one grandchild; each person has a picture. The PowerPoint
''' stand-in writes each presentation to Presentation&lt;n&gt;.txt in the test folder.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TreeTests

    <SetUp>
    Public Sub MakeFamily()
        TestDb.FreshDatabase()
        aLang = "Eng"
        licenseStatus = "yeEdit"
        HReso = 1000 : WReso = 1600
        For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "Presentation*.txt")
            File.Delete(f)
        Next
        Dim people() As String = {"Avraham", "Sara", "Yitzhak", "Rivka", "Yaakov", "Esav", "Rachel", "Yosef"}
        For i As Integer = 0 To people.Length - 1
            Exec("INSERT INTO tbl_user (UserBName, userBFam, userima, useraba, benbat) VALUES (?, 'Cohen', '', '', 1)", people(i))
            Exec("INSERT INTO tbl_pic (picname, userid, defPic) VALUES (?, ?, 1)", people(i) & ".jpg", i + 1)
        Next
        Exec("INSERT INTO tbl_fam (FamilyName, FatherName, MotherName, ChildNum, abaGaros, imaGrosa, ShowBothFam, var1) VALUES ('Cohen', 'Avraham', 'Sara', 1, 0, 0, 0, '1')")
        Exec("INSERT INTO tbl_fam (FamilyName, FatherName, MotherName, ChildNum, abaGaros, imaGrosa, ShowBothFam, var1) VALUES ('Cohen', 'Yitzhak', 'Rivka', 2, 1, 0, 0, '1')")
        Exec("INSERT INTO tbl_fam (FamilyName, FatherName, MotherName, ChildNum, abaGaros, imaGrosa, ShowBothFam, var1) VALUES ('Cohen', 'Yaakov', 'Rachel', 1, 2, 0, 0, '1')")
        ' famid, userid, cnumber, loadcfamid
        For Each row() As Integer In {New Integer() {1, 1, 21, 0}, New Integer() {1, 2, 22, 0}, New Integer() {1, 3, 1, 2},
                                      New Integer() {2, 3, 21, 1}, New Integer() {2, 4, 22, 0}, New Integer() {2, 5, 1, 3}, New Integer() {2, 6, 2, 0},
                                      New Integer() {3, 5, 21, 2}, New Integer() {3, 7, 22, 0}, New Integer() {3, 8, 1, 0}}
            Exec("INSERT INTO tbl_child_fam (famid, userid, cnumber, loadcfamid) VALUES (?, ?, ?, ?)", row(0), row(1), row(2), row(3))
        Next
    End Sub

    Private Shared Sub Exec(ByVal sqlText As String, ParamArray values() As Object)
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

    ''' <summary>The one presentation written since SetUp, as text.</summary>
    Private Shared Function Slides() As String
        Dim files() As String = Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "Presentation*.txt")
        Assert.AreEqual(1, files.Length, "presentations written")
        Return File.ReadAllText(files(0))
    End Function

    ''' <summary>Opens frmTree as Frmlist does and lets its timer work out the tree.</summary>
    Private Shared Function OpenTree(ByVal mode As String) As frmTree
        FormFocusList = mode
        Dim tree As New frmTree
        tree.Show()
        Dim until As Date = Now.AddSeconds(20)
        Do While tree.Timer1.Enabled AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        TestContext.WriteLine("tSnia=" & TestDb.Field(tree, "tSnia") & " timer=" & tree.Timer1.Enabled)
        Return tree
    End Function

    <Test>
    Public Sub PersonTree()
        pp_StrUserId = 5 : pp_strUserName = "Yaakov" : pp_StrFamName = "Cohen" : pp_StrUserMin = 1
        Dim tree As frmTree = OpenTree("ShowUsersTree")
        TestContext.WriteLine("setPPs=" & setPPs & " r1=" & tree.RbtDor1.Checked & " r2=" & tree.RbtDor2.Checked & " r3=" & tree.RbtDor3.Checked)
        For r As Integer = 1 To 3
            Dim rb As RadioButton = {tree.RbtDor1, tree.RbtDor2, tree.RbtDor3}(r - 1)
            
            For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "Presentation*.txt")
                File.Delete(f)
            Next
            setPPs = {5, 15, 20}(r - 1)
            Try
                TestDb.Invoke(tree, "PPExport")
            Catch ex As Exception
                TestContext.WriteLine("gen " & r & ": " & ex.ToString())
            End Try
            For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "Presentation*.txt")
                TestContext.WriteLine("gen " & r & ": " & File.ReadAllText(f))
            Next
        Next
    End Sub

    <Test>
    Public Sub FamilyTree()
        pp_StrFamId = 2 : pp_StrFullFamilyName = "Yitzhak and Rivka Cohen"
        Dim tree As frmTree = OpenTree("ShowFamilyTree")
        TestContext.WriteLine("setPPs=" & setPPs)
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        TestContext.WriteLine(Slides())
    End Sub
End Class
