Imports FamilyBookPro

''' <summary>
''' Frmlist, the search list behind finding families and relatives, picking for trees, settings and
''' links, deleting a family and exporting to Excel. Each test opens it in the mode the calling
''' button sets (FormFocusList) on a fresh database holding the families Levi, Levin and Cohen.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class FrmlistTests
    ''' <summary>
    ''' Ids of the rows SetUp inserts, new for each fresh database; dan is the only child of levi,
    ''' in slot 1.
    ''' </summary>
    Private levi, levin, cohen, dan As Integer
    ''' <summary>
    ''' Filled by the CloseTreeWhenShown callback with the tree's caption text.
    ''' </summary>
    Private treeInfo As String

    <SetUp>
    Public Sub SetUp()
        ' A fresh database for each test, so deletes and link updates do not carry over into
        ' another test.
        TestDb.FreshDatabase()
        aLang = "Eng"
        licenseStatus = "yeEdit"
        ShowHebDates = "True"
        DateStrFormatM = "m"
        ' HReso takes 95% of the screen height; zero ids mean that no family is loaded when the
        ' list opens.
        WReso = Screen.PrimaryScreen.Bounds.Right : HReso = Screen.PrimaryScreen.Bounds.Bottom * 95 / 100
        m_StrFamId = 0 : loadedFamId = 0 : GolbalStrMessageSet = False
        ' Only Levi records one child (Dan, added next); the others record none, which the link
        ' test relies on.
        levi = AddFamily("Levi", "David", "Sara", "Katz", 1)
        dan = AddPerson("Dan", "Levi", levi, 1, 0)
        levin = AddFamily("Levin", "Yosef", "Miri", "Adler", 0)
        cohen = AddFamily("Cohen", "Moshe", "Rina", "Levi", 0)
    End Sub

    ' A family row as SaveFamilyInfo writes it, with its parents in slots 21 and 22.
    Private Function AddFamily(ByVal name As String, ByVal father As String, ByVal mother As String, ByVal oldName As String, ByVal children As Integer) As Integer
        ' Exec returns the new row's id; the ? values bind in order, and the fixed wedding date is
        ' the text "15/03/1980" that later tests expect.
        Dim id As Integer = Exec("INSERT INTO tbl_fam (FamilyName, FatherName, MotherName, FamilyOldName, WedDate, ChildNum, abaid, imaid, abaGaros, imaGrosa, ShowBothFam, str1, str2, str3, str4, var1, var2, var3, var4) VALUES (?, ?, ?, ?, ?, ?, '0', '0', 0, 0, 0, '', '0', '', '', '1', '0', '9', '9')",
                                   name, father, mother, oldName, New Date(1980, 3, 15), children)
        ' The father takes the family name in slot 21, and the mother her old name in slot 22.
        AddPerson(father, name, id, 21, 0)
        AddPerson(mother, oldName, id, 22, 0)
        Return id
    End Function

    ' A person as SaveUsersAddNewFamilyInfo writes one, and their place as SaveFamilyUsersId does.
    Private Function AddPerson(ByVal first As String, ByVal family As String, ByVal famId As Integer, ByVal slot As Integer, ByVal ownFamily As Integer) As Integer
        Dim none As New Date(1111, 11, 11)
        Dim id As Integer = Exec("INSERT INTO tbl_user (UserBName, userMName, userOName, userBFam, userOFam, userima, useraba, userDate, userBritD, userbarD, userEdate, userEdateHeb, benbat, userBurndateHeb, userInfo1, str1, str2, str3, str4, var1, var2, var3, var4, userInfo2, userInfo3) VALUES (?, '', '', ?, '', '', '', ?, ?, ?, ?, '', ?, '', '', '', '', '', '000000000000000000', '0', '0', '9999', '0', '', '')",
                                   first, family, New Date(1990, 5, 1), none, none, none, If(slot = 22, 0, 1))
        ' ownFamily goes into loadcfamid; 0 means that the person heads no family, and a non-zero
        ' value blocks deleting the family they are a child of.
        Exec("INSERT INTO tbl_child_fam (famid, userid, cnumber, loadcfamid, str1, str2, str3, str4, var1, var2, var3, var4) VALUES (?, ?, ?, ?, '', '', '', '', '0', '0', '0', '0')", famId, id, slot, ownFamily)
        Return id
    End Function

    ' Opens the list as frmListShow does, without the modal wait.
    Private Function Open(ByVal mode As String) As Frmlist
        ' The mode is set before the form is created and shown, as every test passes it here.
        FormFocusList = mode
        Dim f As New Frmlist
        ' Show, not ShowDialog, so the test goes on with the form open.
        f.Show()
        Return f
    End Function

    ' Types a term and returns the ids in the grid's column 0.
    Private Function Find(ByVal f As Frmlist, ByVal term As String) As String
        ' The grid is read straight after, so the filter runs on the text change itself.
        f.txtFind.Text = term
        Return Listed(f)
    End Function

    Private Function Listed(ByVal f As Frmlist) As String
        Dim ids As New List(Of String)
        For Each r As DataGridViewRow In f.dtg.Rows
            ' The grid's blank new row is skipped; ids are joined with commas in grid order.
            If Not r.IsNewRow Then ids.Add(r.Cells(0).Value.ToString)
        Next
        Return String.Join(",", ids)
    End Function

    Private Sub Click(ByVal f As Frmlist, ByVal id As Integer)
        For Each r As DataGridViewRow In f.dtg.Rows
            ' The first row whose column-0 value equals the id gets a cell click on column 1; a
            ' missing row fails the test.
            If r.Cells(0).Value = id Then TestDb.Invoke(f, "dtg_CellClick1", f.dtg, New DataGridViewCellEventArgs(1, r.Index)) : Exit Sub
        Next
        Assert.Fail("row " & id & " not listed")
    End Sub

    <Test>
    Public Sub FamilySearchFindsByOneOrTwoColumnsAndOpensTheFamily()
        Dim f As Frmlist = Open("ShowFamilyList")
        ' "Levi" finds Levi and Levin but not Cohen, whose mother's youth name is Levi, so the
        ' default search column is the family name; a second word narrows the search by father.
        Assert.AreEqual(levi & "," & levin, Find(f, "Levi"))
        Assert.AreEqual(CStr(levi), Find(f, "Levi D"))
        Assert.AreEqual("", Find(f, "Zz"))
        ' An empty term lists all three families in the order they were inserted.
        Assert.AreEqual(levi & "," & levin & "," & cohen, Find(f, ""))
        Click(f, levin)
        Assert.AreEqual(levin, loadedFamId)
    End Sub

    ' Clicks a column's header as the grid takes it from the mouse, once or twice.
    Private Sub ClickHeader(ByVal f As Frmlist, ByVal column As Integer, ByVal clicks As Integer)
        ' Row index -1 is the header row; the click lands in the centre of that header cell.
        Dim r As Rectangle = f.dtg.GetCellDisplayRectangle(column, -1, False)
        ' The grid's protected mouse methods are called, so the grid does its own hit test as it
        ' would for a real click.
        TestDb.Invoke(f.dtg, If(clicks = 1, "OnMouseClick", "OnMouseDoubleClick"), New MouseEventArgs(MouseButtons.Left, clicks, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0))
    End Sub

    <Test>
    Public Sub HeaderClickSortsEachListAndDoubleClickPicksTheSearchColumn()
        Dim f As Frmlist = Open("ShowFamilyList")
        ClickHeader(f, 2, 1)
        ' One click on column 2 sorts by father name, David, Moshe, Yosef, which gives levi,
        ' cohen, levin.
        Assert.AreEqual(levi & "," & cohen & "," & levin, Listed(f))
        Assert.AreEqual("15/03/1980", f.dtg(5, 0).Value)
        ' A double click makes column 2 the search column, so "Mo" now matches Moshe's family.
        ClickHeader(f, 2, 2)
        Assert.AreEqual(CStr(cohen), Find(f, "Mo"))
        f.Close()
        f = Open("ShowUsersList")
        ClickHeader(f, 2, 1)
        ' In the person list, column 2 sorts by family name, so Adler comes first.
        Assert.AreEqual("Adler", f.dtg(2, 0).Value)
        Assert.AreEqual("01/05/1990", f.dtg(7, 0).Value)
        ClickHeader(f, 2, 2)
        ' The chosen search column is shaded LightGray.
        Assert.AreEqual(Color.LightGray, f.dtg.Columns(2).DefaultCellStyle.BackColor)
        Assert.AreEqual(CStr(dan), Find(f, "Levi Dan"))
        f.Close()
    End Sub

    <Test>
    Public Sub FamilySearchByChildNumberColumn()
        Dim f As Frmlist = Open("ShowFamilyList")
        ' Column 7 holds the child count; the header handler is called directly, with row -1.
        TestDb.Invoke(f, "dtg_ColumnHeaderMouseDoubleClick1", f.dtg, New DataGridViewCellMouseEventArgs(7, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
        ' Only Levi has a child count of 1.
        Assert.AreEqual(CStr(levi), Find(f, "1"))
        f.Close()
    End Sub

    ' Jet's & gives a date as the system's short date, so the dates are typed as the list shows them.
    <Test>
    Public Sub SearchByWeddingOrBirthDateAsTheSystemWritesDates()
        ' Cohen's wedding moves to another day, so a date search can tell it apart from the 1980
        ' weddings.
        Exec("UPDATE tbl_fam SET WedDate = ? WHERE famid = ?", New Date(1975, 3, 16), cohen)
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim f As Frmlist = Open("ShowFamilyList")
        TestDb.Invoke(f, "dtg_ColumnHeaderMouseDoubleClick1", f.dtg, New DataGridViewCellMouseEventArgs(5, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("he-IL")
            ' Under he-IL the date reads day first, so "15/03" matches Levi and Levin, both wed on
            ' the same day.
            Assert.AreEqual(levi & "," & levin, Find(f, "15/03"))
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            ' Under en-US the same column reads month first.
            Assert.AreEqual(CStr(cohen), Find(f, "3/16/1975"))
            f.Close()
            f = Open("ShowUsersList")
            TestDb.Invoke(f, "dtg_ColumnHeaderMouseDoubleClick1", f.dtg, New DataGridViewCellMouseEventArgs(7, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
            Assert.AreEqual(CStr(dan), Find(f, "5/1/1990 Dan"))
        Finally
            ' The culture is restored even when an assertion fails.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        f.Close()
    End Sub

    <Test>
    Public Sub RelativeSearchOpensTheFamilyTheyAppearIn()
        Dim f As Frmlist = Open("ShowUsersList")
        Assert.AreEqual(CStr(dan), Find(f, "Dan L"))
        Click(f, dan)
        Assert.AreEqual(levi, loadedFamId)
    End Sub

    ' Closes the modal frmTree that a tree pick opens, before its timer starts drawing, keeping the
    ' names it shows.
    Private Sub CloseTreeWhenShown()
        WhenShown(Of frmTree)(Sub(tree)
                                  treeInfo = tree.LblInfo.Text : tree.Timer1.Enabled = False : tree.Close()
                              End Sub)
    End Sub

    <Test>
    Public Sub TreePicksHandThePersonOrFamilyToTheTree()
        CloseTreeWhenShown()
        Dim f As Frmlist = Open("ShowUsersTree")
        Find(f, "Dan")
        Click(f, dan)
        ' The pick hands the person's id to the tree, and the tree's caption gives the full name.
        Assert.AreEqual(dan, pp_StrUserId)
        Assert.AreEqual("Dan Levi", treeInfo)
        ' The list closes itself once the pick is handed on.
        Assert.IsTrue(f.IsDisposed)
        CloseTreeWhenShown()
        f = Open("ShowFamilyTree")
        Click(f, levin)
        Assert.AreEqual(levin, pp_StrFamId)
        Assert.AreEqual("Yosef and Miri Levin", treeInfo)
    End Sub

    <Test>
    Public Sub SettingsPickSetsTheStartFamily()
        ' In DefFamilyList mode, a pick sets the start family and the settings form's label.
        Click(Open("DefFamilyList"), cohen)
        Assert.AreEqual(cohen, StartFamId)
        Assert.AreEqual("Moshe and Rina Cohen", FamilyBookPro.My.MyProject.Forms.frmSettings.LblStartFamName.Text)
    End Sub

    <Test>
    Public Sub LinkPickRefusesTheSameFamilyOneWithoutChildrenOrALinkedFatherThenHandsOn()
        ' The family being edited is Levi, so picking Levi itself is refused.
        loadedFamId = levi
        Dim f As Frmlist = Open("ShowFamilyListChooseExistFam")
        Click(f, levi)
        Assert.AreEqual("You can't Choose the same Family", f.lblExplain.Text)
        ' While slot 21 is being edited, Cohen, with zero children recorded, is refused.
        FamUserNumEdit = 21
        Click(f, cohen)
        StringAssert.StartsWith("No Kids", f.lblExplain.Text)
        ' With slot 1 the child count is not what refuses Levin; the father's link set next is.
        FamUserNumEdit = 1 : FamUserMinEdit = 1
        ' Levin's father row now points to a family of his own, so picking Levin is refused.
        Exec("UPDATE tbl_child_fam SET loadcfamid = ? WHERE famid = ? AND cnumber = 21", cohen, levin)
        Click(f, levin)
        StringAssert.StartsWith("The Father", f.lblExplain.Text)
        Exec("UPDATE tbl_child_fam SET loadcfamid = 0 WHERE famid = ?", levin)
        Click(f, levin)
        ' Once the link is cleared, Levin is accepted: its id goes to S_StrFamId, and frmFamily's
        ' label names it.
        Assert.AreEqual(levin, S_StrFamId)
        Assert.IsTrue(f.IsDisposed)
        StringAssert.EndsWith("Miri Levin", FamilyBookPro.My.MyProject.Forms.frmFamily.lbl2Fam.Text)
    End Sub

    <Test>
    Public Sub DeleteRemovesTheClickedFamilyWithItsPeopleHistoryAndVideos()
        ' Levi is the family on show, so deleting another family must leave loadedFamId at Levi.
        m_StrFamId = levi : loadedFamId = levi
        GetFamilyUsersId()
        For Each id As Integer In {levi, cohen}
            ' Both families get a history row and a video row, so the delete must remove only the
            ' clicked family's rows.
            Exec("INSERT INTO tbl_fam_info (faminfo, famid) VALUES ('story', ?)", id)
            Exec("INSERT INTO tbl_vid (VidTitle, famid) VALUES ('film', ?)", id)
        Next
        Dim f As Frmlist = Open("DeleteFamily")
        Click(f, cohen)
        Assert.AreEqual("Moshe and Rina Cohen", f.LblDelFamilyName.Text)
        TestDb.Invoke(f, "BtnFamilyApproveDel_Click", f, EventArgs.Empty)
        Assert.AreEqual(0, FamilyRows(cohen))
        ' Levi keeps 6 rows: 1 in tbl_fam, 3 in tbl_child_fam (father, mother, Dan), 1 history row
        ' and 1 video row.
        Assert.AreEqual(6, FamilyRows(levi))
        ' Cohen's parents are removed from tbl_user as well; the count is compared as a Long.
        Assert.AreEqual(0L, TestDb.Scalar("SELECT count(*) FROM tbl_user WHERE UserBName IN ('Moshe', 'Rina')"))
        Assert.AreEqual(levi, loadedFamId)
    End Sub

    <Test>
    Public Sub DeleteIsRefusedWhileAChildHasAFamilyOfTheirOwn()
        ' Dan, a child of Levi, now heads Levin, so deleting Levi must be refused.
        Exec("UPDATE tbl_child_fam SET loadcfamid = ? WHERE userid = ?", levin, dan)
        Dim f As Frmlist = Open("DeleteFamily")
        Click(f, levi)
        Assert.IsTrue(GolbalStrMessageSet)
        Assert.IsTrue(f.IsDisposed)
        ' 4 rows remain: 1 family row and 3 child rows, with no history or videos added in this
        ' test.
        Assert.AreEqual(4, FamilyRows(levi))
    End Sub

    <Test>
    Public Sub DeleteOfTheFamilyOnShowClearsTheMainWindow()
        m_StrFamId = cohen : loadedFamId = cohen
        Dim f As Frmlist = Open("DeleteFamily")
        Click(f, cohen)
        TestDb.Invoke(f, "BtnFamilyApproveDel_Click", f, EventArgs.Empty)
        Assert.AreEqual(0, FamilyRows(cohen))
        ' Deleting the family on show resets loadedFamId to 0.
        Assert.AreEqual(0, loadedFamId)
    End Sub

    ' The family's rows in tbl_fam, tbl_child_fam, tbl_fam_info and tbl_vid.
    Private Function FamilyRows(ByVal id As Integer) As Integer
        ' The four counts are summed in one query; the id is concatenated into the SQL text.
        Return CInt(TestDb.Scalar("SELECT (SELECT count(*) FROM tbl_fam WHERE famid = " & id & ") + (SELECT count(*) FROM tbl_child_fam WHERE famid = " & id &
                                  ") + (SELECT count(*) FROM tbl_fam_info WHERE famid = " & id & ") + (SELECT count(*) FROM tbl_vid WHERE famid = " & id & ")"))
    End Function

    <Test>
    Public Sub ExcelGetsTheGridsHeadersAndRows()
        Dim book As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Book1.txt")
        ' The export file is deleted first, so a file left over from another test cannot pass.
        File.Delete(book)
        Dim f As Frmlist = Open("ShowFamilyList")
        Find(f, "Levi D")
        TestDb.Invoke(f, "BtnExcel_Click_1", f, EventArgs.Empty)
        Dim lines() As String = File.ReadAllLines(book)
        Assert.AreEqual("מספור" & vbTab & "Family Name" & vbTab & "Father N" & vbTab & "Mother N" & vbTab & "Youth N" & vbTab & "Wedding D" & vbTab & "Hebrew D" & vbTab & "Child", lines(1))
        ' The first column is a running number, 1, not the family id; the Hebrew date column is
        ' empty.
        Assert.AreEqual("1" & vbTab & "Levi" & vbTab & "David" & vbTab & "Sara" & vbTab & "Katz" & vbTab & "15/03/1980" & vbTab & "" & vbTab & "1", lines(2))
        ' 3 lines in all: one unchecked line, the headers and the single row left by the "Levi D"
        ' filter.
        Assert.AreEqual(3, lines.Length)
        f.Close()
    End Sub

    <Test>
    Public Sub ResetThenExcelExportsTheDatesAndGendersOfEachList()
        Dim book As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Book1.txt")
        For Each mode As String In {"ShowFamilyList", "ShowUsersList"}
            File.Delete(book)
            Dim f As Frmlist = Open(mode)
            ' Reset brings back the full list before the export.
            TestDb.Invoke(f, "BtnReset_Click_1", f, EventArgs.Empty)
            TestDb.Invoke(f, "BtnExcel_Click_1", f, EventArgs.Empty)
            ' In the family list, the youth name is followed by the wedding date; in the person
            ' list, the gender M comes with two empty columns before the birth date.
            StringAssert.Contains(If(mode = "ShowFamilyList", "Katz" & vbTab & "15/03/1980", "M" & vbTab & vbTab & vbTab & "01/05/1990"), File.ReadAllText(book))
            f.Close()
        Next
    End Sub
End Class
