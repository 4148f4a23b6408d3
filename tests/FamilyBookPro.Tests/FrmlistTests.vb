Imports FamilyBookPro

''' <summary>
''' Frmlist, the search list behind finding families and relatives, picking for trees, settings and
''' links, deleting a family and exporting to Excel. Each test opens it in the mode the calling
''' button sets (FormFocusList) on a fresh database holding the families Levi, Levin and Cohen.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class FrmlistTests
    Private levi, levin, cohen, dan As Integer

    <SetUp>
    Public Sub SetUp()
        TestDb.FreshDatabase()
        aLang = "Eng"
        licenseStatus = "yeEdit"
        ShowHebDates = "True"
        DateStrFormatM = "m"
        WReso = Screen.PrimaryScreen.Bounds.Right : HReso = Screen.PrimaryScreen.Bounds.Bottom * 95 / 100
        m_StrFamId = 0 : loadedFamId = 0
        levi = AddFamily("Levi", "David", "Sara", "Katz", 1)
        dan = AddPerson("Dan", "Levi", levi, 1, 0)
        levin = AddFamily("Levin", "Yosef", "Miri", "Adler", 0)
        cohen = AddFamily("Cohen", "Moshe", "Rina", "Levi", 0)
    End Sub

    ' A family row as SaveFamilyInfo writes it, with its parents in slots 21 and 22.
    Private Function AddFamily(ByVal name As String, ByVal father As String, ByVal mother As String, ByVal oldName As String, ByVal children As Integer) As Integer
        Dim id As Integer = Insert("INSERT INTO tbl_fam (FamilyName, FatherName, MotherName, FamilyOldName, WedDate, ChildNum, abaid, imaid, abaGaros, imaGrosa, ShowBothFam, str1, str2, str3, str4, var1, var2, var3, var4) VALUES (?, ?, ?, ?, ?, ?, '0', '0', 0, 0, 0, '', '0', '', '', '1', '0', '9', '9')",
                                   name, father, mother, oldName, New Date(1980, 3, 15), children)
        AddPerson(father, name, id, 21, 0)
        AddPerson(mother, oldName, id, 22, 0)
        Return id
    End Function

    ' A person as SaveUsersAddNewFamilyInfo writes one, and their place as SaveFamilyUsersId does.
    Private Function AddPerson(ByVal first As String, ByVal family As String, ByVal famId As Integer, ByVal slot As Integer, ByVal ownFamily As Integer) As Integer
        Dim none As New Date(1111, 11, 11)
        Dim id As Integer = Insert("INSERT INTO tbl_user (UserBName, userMName, userOName, userBFam, userOFam, userima, useraba, userDate, userBritD, userbarD, userEdate, userEdateHeb, benbat, userBurndateHeb, userInfo1, str1, str2, str3, str4, var1, var2, var3, var4, userInfo2, userInfo3) VALUES (?, '', '', ?, '', '', '', ?, ?, ?, ?, '', ?, '', '', '', '', '', '000000000000000000', '0', '0', '9999', '0', '', '')",
                                   first, family, New Date(1990, 5, 1), none, none, none, If(slot = 22, 0, 1))
        Insert("INSERT INTO tbl_child_fam (famid, userid, cnumber, loadcfamid, str1, str2, str3, str4, var1, var2, var3, var4) VALUES (?, ?, ?, ?, '', '', '', '', '0', '0', '0', '0')", famId, id, slot, ownFamily)
        Return id
    End Function

    Private Function Insert(ByVal sqlText As String, ParamArray values() As Object) As Integer
        Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(FBFileLocation, "FamilyBookDataBase.mdb"))
            c.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sqlText, c)
                For Each v As Object In values
                    cmd.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = v})
                Next
                cmd.ExecuteNonQuery()
                cmd.CommandText = "SELECT last_insert_rowid()"
                Return CInt(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    ' Opens the list as frmListShow does, without the modal wait.
    Private Function Open(ByVal mode As String) As Frmlist
        FormFocusList = mode
        Dim f As New Frmlist
        f.Show()
        Return f
    End Function

    ' Types a term and returns the ids in the grid's column 0.
    Private Function Find(ByVal f As Frmlist, ByVal term As String) As String
        f.txtFind.Text = term
        Dim ids As New List(Of String)
        For Each r As DataGridViewRow In f.dtg.Rows
            If Not r.IsNewRow Then ids.Add(r.Cells(0).Value.ToString)
        Next
        Return String.Join(",", ids)
    End Function

    Private Sub Click(ByVal f As Frmlist, ByVal id As Integer)
        For Each r As DataGridViewRow In f.dtg.Rows
            If r.Cells(0).Value = id Then TestDb.Invoke(f, "dtg_CellClick1", f.dtg, New DataGridViewCellEventArgs(1, r.Index)) : Exit Sub
        Next
        Assert.Fail("row " & id & " not listed")
    End Sub

    <Test>
    Public Sub FamilySearchFindsByOneOrTwoColumnsAndOpensTheFamily()
        Dim f As Frmlist = Open("ShowFamilyList")
        Assert.AreEqual(levi & "," & levin, Find(f, "Levi"))
        Assert.AreEqual(CStr(levi), Find(f, "Levi D"))
        Assert.AreEqual("", Find(f, "Zz"))
        Assert.AreEqual(levi & "," & levin & "," & cohen, Find(f, ""))
        Click(f, levin)
        Assert.AreEqual(levin, loadedFamId)
    End Sub

    <Test>
    Public Sub FamilySearchByChildNumberColumn()
        Dim f As Frmlist = Open("ShowFamilyList")
        TestDb.Invoke(f, "dtg_ColumnHeaderMouseDoubleClick1", f.dtg, New DataGridViewCellMouseEventArgs(7, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
        Assert.AreEqual(CStr(levi), Find(f, "1"))
        f.Close()
    End Sub

    <Test>
    Public Sub RelativeSearchOpensTheFamilyTheyAppearIn()
        Dim f As Frmlist = Open("ShowUsersList")
        Assert.AreEqual(CStr(dan), Find(f, "Dan L"))
        Click(f, dan)
        Assert.AreEqual(levi, loadedFamId)
    End Sub
End Class
