Imports FamilyBookPro

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class PictureTests

    Private picFolder As String
    Private subj As Integer

    <SetUp>
    Public Sub SetUp()
        TestDb.FreshDatabase()
        picFolder = FBPicFolderLocation.Replace("\", "/")
        Directory.CreateDirectory(picFolder)
        aLang = "Eng"
        licenseStatus = "yeEdit"
        DBWrite = True
        picFileError = 0
        WReso = Screen.PrimaryScreen.Bounds.Right
        HReso = Screen.PrimaryScreen.Bounds.Bottom * 95 / 100
        GetSystemDateFormat()
        ShowUserPicInFam = "True"
        For k As Integer = 1 To 24
            m_StrUsersId(k) = 0
        Next
        subj = CInt(TestDb.Scalar("INSERT INTO tbl_sys (sysName, var1) VALUES ('PicCategory', 'Trips'); SELECT last_insert_rowid()"))
    End Sub

    ''' <summary>Writes a small real JPEG into the picture folder (or the given folder).</summary>
    Private Function Jpeg(ByVal name As String, Optional ByVal folder As String = Nothing, Optional ByVal w As Integer = 8, Optional ByVal h As Integer = 6) As String
        Dim p As String = Path.Combine(If(folder, picFolder), name)
        Using b As New Bitmap(w, h)
            b.Save(p, Imaging.ImageFormat.Jpeg)
        End Using
        Return p
    End Function

    ''' <summary>A folder of the program's, beside its exe.</summary>
    Private Function AppFolder(ByVal name As String) As String
        Return Path.Combine(appPath.Replace("\", "/"), name)
    End Function

    ''' <summary>A new loader, shown (modal) until its work closes it, or 15 seconds.</summary>
    Private Function ShownLoader() As loader
        Dim l As New loader
        Dim t As New Timer With {.Interval = 15000}
        AddHandler t.Tick, Sub() l.Close()
        t.Start()
        l.ShowDialog()
        t.Stop()
        Return l
    End Function

    Private Function AddPic(ByVal name As String, ByVal userid As Integer, ByVal famid As Integer, ByVal zogid As Integer, Optional ByVal def As Integer = 0, Optional ByVal cat As Integer = 0, Optional ByVal dsize As String = "8") As Integer
        Return CInt(TestDb.Scalar("INSERT INTO tbl_pic (picname, picsize, famid, userid, ZogId, defPic, pictitle, picdescribe, picdate, picperiod, userage, str1, var1, var2, var3) VALUES ('" &
            name & "', 'L', " & famid & ", " & userid & ", " & zogid & ", " & def & ", 't', 'd', '1990-12-25 00:00:00', 'youth', '7', '" & dsize & "', " & cat & ", 0, 0); SELECT last_insert_rowid()"))
    End Function

    ''' <summary>Family 3: child in slot 1 (user 11), a stale id left in slot 2, one couple picture; two files missing.</summary>
    Private Sub SeedFamily()
        Jpeg("a.jpg") : Jpeg("b.jpg") : Jpeg("c.jpg") : Jpeg("d.jpg")
        AddPic("gone1.jpg", 0, 3, 0) : AddPic("a.jpg", 0, 3, 0)
        AddPic("gone2.jpg", 11, 0, 0) : AddPic("b.jpg", 11, 0, 0)
        AddPic("c.jpg", 12, 0, 0)
        AddPic("d.jpg", 0, 0, 3)
        m_StrFamId = 3
        m_StrChildNum = 1
        m_StrUsersId(1) = 11
        m_StrUsersId(2) = 12
    End Sub

    ' Job 1: a person's gallery of 50 pictures has three pages, and Forward reaches the last one.
    <Test>
    Public Sub UserGalleryPagesThroughAllPicturesWithSubjects()
        Jpeg("a.jpg")
        For k As Integer = 1 To 50
            AddPic("a.jpg", 5, 0, 0, If(k = 1, 1, 0), subj)
        Next
        FamUserIdEdit = 5
        FormFocus20PicsShow = "ShowUserPic"
        Dim f As New frm20Pics
        Try
            f.Show()
            Assert.AreEqual(50, TestDb.Field(f, "Fam20MaxPic"))
            Assert.AreEqual("Trips", TestDb.Field(f, "userSubject1")(50))
            Assert.IsTrue(f.BtnForward.Enabled)
            TestDb.Invoke(f, "BtnPrevious_Click", f, EventArgs.Empty)
            Assert.IsTrue(f.BtnForward.Enabled)
            TestDb.Invoke(f, "BtnPrevious_Click", f, EventArgs.Empty)
            Assert.AreEqual(3, TestDb.Field(f, "pic20SetCount"))
            Assert.IsFalse(f.BtnForward.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub

    ' Job 1: the enlarged view of 40 pictures steps back over each page's start and from the 1st
    ' to the 40th, and forward from the 40th to the 1st; a double-click on the window's own
    ' background leaves the grid as it is.
    <Test>
    Public Sub EnlargedViewWrapsBothWaysAndIgnoresABackgroundDoubleClick()
        Jpeg("a.jpg")
        For k As Integer = 1 To 40
            AddPic("a.jpg", 5, 0, 0)
        Next
        FamUserIdEdit = 5
        FormFocus20PicsShow = "ShowUserPic"
        Dim f As New frm20Pics
        Try
            f.Show()
            Dim click As New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)
            TestDb.Invoke(f, "OnMouseDoubleClick", click)
            Assert.IsFalse(f.PnlBigPic.Visible)
            TestDb.Invoke(f, "newPictureBox_MouseDoubleClick", TestDb.Field(f, "arr20Pic")(1), click)
            For k As Integer = 1 To 42
                TestDb.Invoke(f, "BtnBack_Click", f, EventArgs.Empty)
            Next
            Assert.AreEqual(39, TestDb.Field(f, "iPicNum"))
            For k As Integer = 1 To 42
                TestDb.Invoke(f, "BtnPrevious_Click", f, EventArgs.Empty)
            Next
            Assert.AreEqual(1, TestDb.Field(f, "iPicNum"))
        Finally
            f.Dispose()
        End Try
    End Sub

    ' Twenty family pictures fill one page: Forward stays off.
    <Test>
    Public Sub FamilyGalleryOfOnePageHasNoForward()
        Jpeg("a.jpg")
        For k As Integer = 1 To 20
            AddPic("a.jpg", 0, 3, 0)
        Next
        m_StrFamId = 3
        m_StrChildNum = 0
        FormFocus20PicsShow = "ShowFamilyPic"
        Dim f As New frm20Pics
        Try
            f.Show()
            Assert.AreEqual(20, TestDb.Field(f, "Fam20MaxPic"))
            Assert.IsFalse(f.BtnForward.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub

    ' Family gallery: members' and couple's pictures follow the family's without gaps; missing
    ' files and the slot past the last child are left out.
    <Test>
    Public Sub FamilyGalleryCountsOnlyFoundPictures()
        SeedFamily()
        AddPic("gone3.jpg", 0, 0, 3)
        Dim f As New frm20Pics
        TestDb.Invoke(f, "getSubjects")
        TestDb.Invoke(f, "loadFamilyPic")
        Assert.AreEqual(3, TestDb.Field(f, "Fam20MaxPic"))
        Dim names() As String = TestDb.Field(f, "User20PicName")
        Assert.AreEqual({"a.jpg", "b.jpg", "d.jpg"}, {names(1), names(2), names(3)})
        Assert.AreEqual(1, TestDb.Field(f, "pic20SetMaxCount"))
    End Sub

    ' Job 6: the card's family slideshow list (loadFamilyPictures) is packed and counted right.
    <Test>
    Public Sub FamilySlideshowListSkipsMissingFiles()
        SeedFamily()
        loadFamilyPictures()
        Assert.AreEqual(3, p_StrFamilyPicturesMax)
        Assert.AreEqual({"a.jpg", "b.jpg", "d.jpg"}, {p_strfamilyPicName(1), p_strfamilyPicName(2), p_strfamilyPicName(3)})
    End Sub

    ' A couple's default picture keeps its subject numbers; its empty second subject shows empty.
    <Test>
    Public Sub CoupleGalleryDefaultKeepsSubject()
        Jpeg("d.jpg")
        AddPic("d.jpg", 0, 0, 3, 1, subj)
        m_StrFamId = 3
        Dim f As New frm20Pics
        TestDb.Invoke(f, "getSubjects")
        TestDb.Invoke(f, "loadZogPic")
        Assert.AreEqual(CStr(subj), TestDb.Field(f, "userSubjectDef1"))
        Assert.AreEqual({"Trips", ""}, {f.CmbCategory1.Text, f.CmbCategory2.Text})
        Assert.AreEqual("", TestDb.Field(f, "userSubject2")(1))
    End Sub

    ' Job 2: editing a picture from the gallery saves its title; an unchecked default box does not
    ' make it the default; without an edit licence nothing is saved.
    <Test>
    Public Sub GalleryEditSavesTitleBehindLicence()
        Jpeg("a.jpg")
        AddPic("a.jpg", 5, 0, 0, 1)
        Dim second As Integer = AddPic("a.jpg", 5, 0, 0)
        FamUserIdEdit = 5
        Dim f As New frm20Pics
        TestDb.Invoke(f, "getSubjects")
        TestDb.Invoke(f, "loadUserPic")
        f.GetType().GetField("iPicNum", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, 2)
        f.lblPicId.Text = CStr(second)
        f.TxtPicTitle.Text = "Beach"
        f.TxtPicDate.Text = "25/12/1990"
        f.ChkPicDef.Checked = False
        licenseStatus = "noEdit"
        TestDb.Invoke(f, "BtnPicUpdate_Click", f, EventArgs.Empty)
        Assert.AreEqual("t", TestDb.Scalar("SELECT pictitle FROM tbl_pic WHERE picid = " & second))
        licenseStatus = "yeEdit"
        TestDb.Invoke(f, "BtnPicUpdate_Click", f, EventArgs.Empty)
        Assert.AreEqual("Beach", TestDb.Scalar("SELECT pictitle FROM tbl_pic WHERE picid = " & second))
        Dim defs() As Integer = TestDb.Field(f, "defpic")
        Assert.AreEqual({1, 0}, {defs(1), defs(2)})
    End Sub

    ' Job 8: a screenshot of the big picture is saved in FBPrintScreen.
    <Test>
    Public Sub GalleryScreenshotIsSavedInPrintScreenFolder()
        Jpeg("a.jpg")
        AddPic("a.jpg", 5, 0, 0, 1)
        FamUserIdEdit = 5
        FormFocus20PicsShow = "ShowUserPic"
        Dim folder As String = AppFolder("FBPrintScreen")
        Dim before As Integer = Directory.GetFiles(folder, "FBPs*").Length
        Dim f As New frm20Pics
        Try
            f.Show()
            Try
                TestDb.Invoke(f, "GetScreenshot_Click", f, EventArgs.Empty)
            Catch ex As Exception
                ' rundll32, started after the save, may be missing here.
            End Try
            Assert.AreEqual(before + 1, Directory.GetFiles(folder, "FBPs*").Length)
        Finally
            f.Dispose()
        End Try
    End Sub

    ' Job 3: the table editor shows period, age and subject from their own columns, the date by
    ' its size code, and searches the column double-clicked.
    <Test>
    Public Sub EditorShowsPictureFieldsFromTheirColumns()
        Jpeg("a.jpg")
        AddPic("a.jpg", 5, 0, 0, 0, subj, "4")
        FamUserIdEdit = 5
        EditPicForm = "User"
        Dim f As New frmEditPic
        Try
            f.Show()
            Assert.AreEqual("00/00/1990", f.dtg.Rows(0).Cells(11).Value)
            TestDb.Invoke(f, "ShowPic")
            Assert.AreEqual("youth", f.TxtPicPeriod.Text)
            Assert.AreEqual("7", f.TxtPicAge.Text)
            Assert.AreEqual("Trips", f.CmbCategory1.Text)
            TestDb.Invoke(f, "dtg_ColumnHeaderMouseDoubleClick", f, New DataGridViewCellMouseEventArgs(14, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
            Assert.AreEqual("picperiod", TestDb.Field(f, "userString"))
            Assert.AreEqual(Color.LightGray, f.dtg.Columns(14).DefaultCellStyle.BackColor)
        Finally
            f.Dispose()
        End Try
    End Sub

    ' The editor's date check marks a wrong date and tells of a year-only one, by the codes
    ' CheckDateValidation gives.
    <Test>
    Public Sub EditorDateCheckUsesValidationCodes()
        FamUserIdEdit = 5
        EditPicForm = "User"
        Dim f As New frmEditPic
        Try
            f.Show()
            f.TxtPicDate.Text = "45/45/1990"
            TestDb.Invoke(f, "TxtPicDate_Validating", f.TxtPicDate, New ComponentModel.CancelEventArgs())
            Assert.AreEqual(Color.Yellow, f.TxtPicDate.BackColor)
            f.LblMessage.Text = ""
            f.TxtPicDate.Text = "00/00/1990"
            TestDb.Invoke(f, "TxtPicDate_Validating", f.TxtPicDate, New ComponentModel.CancelEventArgs())
            Assert.AreEqual(Color.White, f.TxtPicDate.BackColor)
            Assert.AreNotEqual("", f.LblMessage.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    ' Job 3: Select All and Save give the title to each of over a thousand pictures and tell of
    ' pictures saved; saving one checked picture tells of one picture.
    <Test>
    Public Sub EditorSavesAllOfALargeCollectionAndTellsHowManyWereSaved()
        TestDb.Scalar("WITH RECURSIVE n(k) AS (SELECT 1 UNION ALL SELECT k + 1 FROM n WHERE k < 1001) " &
                      "INSERT INTO tbl_pic (picname, picsize, famid, userid, ZogId, defPic, pictitle, picdescribe, picdate, picperiod, userage, str1, var1, var2, var3) " &
                      "SELECT 'a.jpg', 'L', 0, 5, 0, 0, 't', 'd', '1990-12-25 00:00:00', 'youth', '7', '8', 0, 0, 0 FROM n")
        loadFamilyPictures() ' the card's family load, which leaves the shared "pictures" table the grid shows
        FamUserIdEdit = 5
        EditPicForm = "User"
        Dim f As New frmEditPic
        Try
            f.Show()
            f.ChkSelectAll.Checked = True
            TestDb.Invoke(f, "TxtPicTitle_Click", f, EventArgs.Empty)
            f.TxtPicTitle.Text = "Trip"
            TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
            Assert.AreEqual(1001L, TestDb.Scalar("SELECT count(*) FROM tbl_pic WHERE pictitle = 'Trip'"))
            Assert.AreEqual("Pictures Detailes Saved", f.LblMessage.Text)
            f.dtg.Rows(0).Cells("chk").Value = True
            TestDb.Invoke(f, "dtg_CellContentClick", f, New DataGridViewCellEventArgs(0, 0))
            TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
            Assert.AreEqual("Picture Detailes Saved", f.LblMessage.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    ' Job 3: after Select All, unticking a picture and ticking it again keeps Delete for the
    ' pictures ticked.
    <Test>
    Public Sub EditorKeepsDeleteAfterSelectAllAndTicksByHand()
        Jpeg("a.jpg")
        For k As Integer = 1 To 3
            AddPic("a.jpg", 5, 0, 0)
        Next
        loadFamilyPictures() ' the card's family load, which leaves the shared "pictures" table the grid shows
        FamUserIdEdit = 5
        EditPicForm = "User"
        Dim f As New frmEditPic
        Try
            f.Show()
            f.ChkSelectAll.Checked = True
            For Each ticked As Boolean In {False, True}
                f.dtg.Rows(0).Cells("chk").Value = ticked
                TestDb.Invoke(f, "dtg_CellContentClick", f, New DataGridViewCellEventArgs(0, 0))
            Next
            Assert.IsTrue(f.BtnDel.Visible)
        Finally
            f.Dispose()
        End Try
    End Sub

    ' Saving a couple's picture in the editor reloads the grid with all the couple's pictures.
    <Test>
    Public Sub EditorSaveReloadsCoupleGrid()
        Jpeg("d.jpg")
        AddPic("d.jpg", 0, 0, 3)
        AddPic("d.jpg", 0, 0, 3)
        m_StrFamId = 3
        EditPicForm = "Zog"
        Dim f As New frmEditPic
        Try
            f.Show()
            f.dtg.Rows(0).Cells("chk").Value = True
            TestDb.Invoke(f, "dtg_CellContentClick", f, New DataGridViewCellEventArgs(0, 0))
            TestDb.Invoke(f, "TxtPicTitle_Click", f, EventArgs.Empty)
            f.TxtPicTitle.Text = "Wedding"
            TestDb.Invoke(f, "BtnSave_Click", f, EventArgs.Empty)
            Assert.AreEqual("Wedding", TestDb.Scalar("SELECT pictitle FROM tbl_pic ORDER BY picid"))
            Assert.AreEqual(2, f.dtg.Rows.Count)
            Assert.AreEqual("Wedding", f.dtg.Rows(0).Cells(9).Value)
        Finally
            f.Dispose()
        End Try
    End Sub

    ' Job 5 and the add details: the subject window adds and renames a subject and, opened from
    ' frmAddPics, refreshes frmAddPics even after frmEditPic was used; saving the details sets
    ' the date-size code.
    <Test>
    Public Sub AddPicsSubjectsAndDateSize()
        EditPicForm = "User"
        Dim add As frmAddPics = FamilyBookPro.My.MyProject.Forms.frmAddPics
        Try
            add.Show()
            Dim s As New frmPicSubject
            s.Show()
            TestDb.Invoke(s, "BtnAdd_Click", s, EventArgs.Empty)
            s.txtSubject.Text = "Zoo"
            TestDb.Invoke(s, "BtnSave_Click", s, EventArgs.Empty)
            Assert.AreEqual("Zoo", s.dtg.Rows(1).Cells(1).Value)
            TestDb.Invoke(s, "dtg_CellClick", s, New DataGridViewCellEventArgs(1, 1))
            s.txtSubject.Text = "Zoos"
            TestDb.Invoke(s, "BtnSave_Click", s, EventArgs.Empty)
            Assert.AreEqual("Zoos", TestDb.Scalar("SELECT var1 FROM tbl_sys WHERE sysName = 'PicCategory' ORDER BY sysid DESC"))
            TestDb.Invoke(s, "BtnHome_Click", s, EventArgs.Empty)
            Assert.IsTrue(add.CmbCategory1.Items.Contains("Zoos"))
            add.txtPicDate.Text = "25/12/1990"
            p_StrDSize = "x"
            TestDb.Invoke(add, "BtnSavePictures_Click", add, EventArgs.Empty)
            Assert.AreEqual("8", p_StrDSize)
        Finally
            add.Dispose()
        End Try
    End Sub

    ' Job 5: after a save the subject window offers Add again for the next subject.
    <Test>
    Public Sub SubjectWindowAddsOneSubjectAfterAnother()
        Dim s As New frmPicSubject
        Try
            s.Show()
            For Each subject As String In {"Zoo", "Sea"}
                TestDb.Invoke(s, "BtnAdd_Click", s, EventArgs.Empty)
                s.txtSubject.Text = subject
                TestDb.Invoke(s, "BtnSave_Click", s, EventArgs.Empty)
                Assert.IsTrue(s.BtnAdd.Visible, subject)
            Next
            Assert.AreEqual("Trips,Zoo,Sea", TestDb.Scalar("SELECT group_concat(var1) FROM tbl_sys WHERE sysName = 'PicCategory'"))
        Finally
            s.Dispose()
        End Try
    End Sub

    ' Job 4: a subject box whose text is no listed subject saves no subject, not the subject of
    ' the box before it.
    <Test>
    Public Sub AddPicsSavesNoSubjectForAnUnlistedText()
        Dim add As frmAddPics = FamilyBookPro.My.MyProject.Forms.frmAddPics
        Try
            add.Show()
            add.CmbCategory1.Text = "Trips"
            add.CmbCategory2.Text = "Unlisted"
            TestDb.Invoke(add, "BtnSavePictures_Click", add, EventArgs.Empty)
            Assert.AreEqual({subj, -1}, {p_StrPicCategory1, p_StrPicCategory2})
        Finally
            add.Dispose()
        End Try
    End Sub

    ' Job 7: the gallery's Copy All (shrunk) copies each of the person's pictures into a new
    ' folder in FBPrintScreen.
    <Test>
    Public Sub GalleryCopiesAllPicturesIntoPrintScreenFolder()
        Jpeg("a.jpg") : Jpeg("b.jpg")
        AddPic("a.jpg", 5, 0, 0) : AddPic("b.jpg", 5, 0, 0)
        FamUserIdEdit = 5
        FormFocus20PicsShow = "ShowUserPic"
        famUserStr20Pics = "Gallery" & Guid.NewGuid().ToString("N")
        Dim f As New frm20Pics
        Try
            f.Show()
            TestDb.Invoke(f, "BtnCopyAllPicsShrink_Click", f, EventArgs.Empty)
            Dim made() As String = Directory.GetFiles(AppFolder("FBPrintScreen"), "*.jpg", SearchOption.AllDirectories)
            Assert.AreEqual(2, Array.FindAll(made, Function(p) p.Contains(famUserStr20Pics)).Length)
            Assert.AreEqual(0, DragPicCount, "the copy list is used up")
        Finally
            f.Dispose()
        End Try
    End Sub

    ' Job 7: copying originals out of FBPicturesCopy counts no error for a copied picture.
    <Test>
    Public Sub CopyOriginalsCountsNoErrorForCopiedPicture()
        Dim copyFolder As String = AppFolder("FBPicturesCopy")
        Directory.CreateDirectory(copyFolder)
        Jpeg("orig.jpg", copyFolder)
        UserPicNameCopy(1) = "orig.jpg"
        DragPicCount = 1
        picFileError = 0
        famUserStr20Pics = "Test" & Guid.NewGuid().ToString("N")
        FormFocus20PicsShow = "ShowUserPic"
        FormFocusLoader = "CopyFamilyPicOriginal"
        Dim l As New loader
        Dim w As ComponentModel.BackgroundWorker = TestDb.Field(l, "_BackgroundWorker1")
        w.WorkerReportsProgress = True
        Try
            TestDb.Invoke(l, "BackgroundWorker1_DoWork", w, New ComponentModel.DoWorkEventArgs(Nothing))
        Catch ex As Exception
            ' explorer.exe, started at the end, may be missing here.
        End Try
        Dim made() As String = Directory.GetFiles(AppFolder("FBPrintScreen"), "*orig.jpg", SearchOption.AllDirectories)
        Assert.IsTrue(Array.Exists(made, Function(p) p.Contains(famUserStr20Pics)))
        Assert.AreEqual(0, picFileError)
        l.Dispose()
    End Sub

    ' Job 4: Save after a drop on the family card: the loader's worker resizes the picture into
    ' FBPictures, adds its tbl_pic row and keeps a backup copy.
    <Test>
    Public Sub LoaderSavesDroppedFamilyPicture()
        Dim src As String = Jpeg("drop.jpg", Path.GetDirectoryName(picFolder), 40, 30)
        DragPicCount = 1
        DragPicUserCount(24) = 1
        DragPicUserStr(24, 1) = src
        m_StrFamId = 3
        p_StrPicNameSetAll = ""
        CopyPicBackuptmp = "True"
        FormFocusAddPics = "SavefrmTopAddPicsParameters"
        FormFocusLoader = "None"
        FormFocus20PicsShow = ""
        Dim l As loader = ShownLoader()
        l.Dispose()
        Dim name As String = CStr(TestDb.Scalar("SELECT picname FROM tbl_pic WHERE famid = 3 AND picsize = 'L' AND realpicname = 'drop.jpg'"))
        Using saved As Image = Image.FromFile(Path.Combine(picFolder, name))
            Assert.AreEqual(New Size(1024, 768), saved.Size)
        End Using
        Assert.IsTrue(File.Exists(Path.Combine(AppFolder("FBPicturesCopy"), name)))
        Assert.AreEqual("All the Pictures Saved", msgStr)
        ' With no FBPicturesCopy beside the program the backup copy fails: the error is told and
        ' the loader closes.
        AppPath = Path.GetDirectoryName(FBFileLocation)
        CopyPicBackuptmp = "True"
        Dim told As String = Nothing
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                               If box Is Nothing Then Exit Sub
                               t.Stop() : told = TestDb.Field(box, "msgbox_text") : box.Close()
                           End Sub
        t.Start()
        Dim took As Stopwatch = Stopwatch.StartNew()
        ShownLoader().Dispose()
        t.Stop()
        StringAssert.StartsWith("Error: ", told)
        Assert.Less(took.ElapsedMilliseconds, 10000)
    End Sub

    ' The family on PowerPoint: a single father's family gets the empty picture for the missing
    ' mother, not a family picture.
    <Test>
    Public Sub FamilyOnPowerPointGivesTheMissingParentTheEmptyPicture()
        AddPic("f.jpg", 5, 0, 0, 1)
        AddPic("fam.jpg", 0, 3, 0, 1)
        m_StrUsersId(21) = 5
        pp_StrCFamNum = 0
        FormFocusLoader = "FamilyTree"
        ShownLoader().Dispose()
        StringAssert.EndsWith("\f.jpg", PsloadUserPics(21, 0))
        StringAssert.EndsWith("\FBEmpty.jpg", PsloadUserPics(22, 0))
    End Sub

    ' Job 4: the loader checks dropped files on its worker thread and keeps the valid pictures.
    <Test>
    Public Sub LoaderChecksDroppedFilesOnItsWorker()
        Dim dropFolder As String = Path.GetDirectoryName(picFolder)
        ReDim PicStr(1) ' as a drop hands in a new list
        PicStr(0) = Jpeg("drop.jpg", dropFolder, 6, 8)
        PicStr(1) = Path.Combine(dropFolder, "note.txt")
        File.WriteAllText(PicStr(1), "x")
        PicCountDragPic = 2
        PicCountDragPicLoaderCheck = 2
        DragPicCount = 0
        iCntlLoader = 1
        DragPicUserCount(1) = 0
        HsizeFound = False
        defPicIsSet = False
        FormFocus20PicsShow = ""
        FormFocusAddPics = ""
        FormFocusLoader = "DragPic"
        Dim l As loader = ShownLoader()
        Assert.AreEqual(PicStr(0), DragPicUserStr(1, 1))
        Assert.AreEqual("H", DragPicUserSize(1, 1))
        Assert.AreEqual(1, PicCountDragPic)
        l.Dispose()
    End Sub
    ''' <summary>Lets the window run until the box has loaded its picture (Mono loads it apart), as a user waits to see it.</summary>
    Private Sub Loaded(ByVal box As PictureBox)
        Do While TestDb.Field(box, "image_download") IsNot Nothing
            Application.DoEvents()
        Loop
    End Sub
    ''' <summary>The main window logged in to family 1 (child Moshe, user 3, in slot 1).</summary>
    Private Function Card(Optional ByVal davidsPic As String = Nothing) As frmTop
        Dim top As frmTop = MainWindowTests.OpenMain()
        picFolder = FBPicFolderLocation.Replace("\", "/")
        If davidsPic IsNot Nothing Then AddPic(Path.GetFileName(Jpeg(davidsPic)), 1, 0, 0, 1)
        StartFamId = 1 : StartFamName = "Cohen" : SetSize = "Full"
        TestDb.Invoke(top, "BtnPassword_Click_4", top, EventArgs.Empty)
        Return top
    End Function

    ' Job 4: a file dropped on a child's box (the drop event's file list) is checked by the loader
    ' on mouse-up and counted for that slot; Cancel empties the drag and saves nothing.
    <Test>
    Public Sub DropOnCardIsCountedAndCancelSavesNothing()
        Dim top As frmTop = DropOnChild()
        Assert.AreEqual(1, DragPicUserCount(1))
        TestDb.Invoke(top, "BtnSaveDragPicCancel_Click_1", top, EventArgs.Empty)
        Assert.AreEqual(0L, TestDb.Scalar("SELECT COUNT(*) FROM tbl_pic"))
        Assert.AreEqual({0, 0}, {DragPicCount, DragPicUserCount(1)})
    End Sub

    ' Job 4: in the Big view a drop on a child's box is refused with the message that names the
    ' regular view.
    <Test>
    Public Sub DropInBigViewAsksForTheRegularView()
        Dim top As frmTop = Card()
        top.cmbView.SelectedIndex = 1
        Dim data As New DataObject(DataFormats.FileDrop, New String() {Jpeg("drop.jpg", Path.GetDirectoryName(picFolder), 40, 30)})
        TestDb.Invoke(top, "newPictureBox_DragDrop", top.Controls.Find("Pic1", True)(0), New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.AreEqual("To add Pictures, App should be in Regular mode", msgStr)
    End Sub

    ''' <summary>The card with a picture dropped on the first child's box and checked on mouse-up.</summary>
    Private Function DropOnChild() As frmTop
        Dim top As frmTop = Card()
        Dim data As New DataObject(DataFormats.FileDrop, New String() {Jpeg("drop.jpg", Path.GetDirectoryName(picFolder), 40, 30)})
        TestDb.Invoke(top, "newPictureBox_DragDrop", top.Controls.Find("Pic1", True)(0), New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Dim t As New Timer With {.Interval = 15000}
        AddHandler t.Tick, Sub() FamilyBookPro.My.MyProject.Forms.loader.Close()
        t.Start()
        TestDb.Invoke(top, "newPictureBox_Mouseup", top, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        t.Stop()
        Return top
    End Function

    ''' <summary>Once frmAddPics shows (modal), saves its details with this title.</summary>
    Private Function SaveDetailsWhenAsked(ByVal title As String) As Timer
        Return TestDb.WhenShown(Of frmAddPics)(Sub(f)
                                                   f.txtTitle.Text = title
                                                   TestDb.Invoke(f, "BtnSavePictures_Click", f, EventArgs.Empty)
                                               End Sub)
    End Function

    ' Job 4: Save after the drop asks the details in frmAddPics, whose Save returns to the card,
    ' and the loader stores the child's picture.
    <Test>
    Public Sub DropOnCardThenSaveStoresThePicture()
        Dim top As frmTop = DropOnChild()
        Dim t As Timer = SaveDetailsWhenAsked("Dropped")
        TestDb.Invoke(top, "BtnSaveDragPic_Click", top, EventArgs.Empty)
        t.Stop()
        Assert.AreEqual("Dropped", TestDb.Scalar("SELECT pictitle FROM tbl_pic WHERE userid = 3 AND realpicname = 'drop.jpg'"))
    End Sub

    ' Job 3: Add Pictures in the editor takes the chosen files through frmAddPics and the loader
    ' into the person's pictures; a later add for the family stores only the family's file.
    <Test>
    Public Sub EditorAddsChosenFilesToThePersonThenTheFamily()
        FamUserIdEdit = 5 : FamUserNumEdit = 1 : m_StrUsersId(1) = 5 : m_StrFamId = 3
        DragPicCount = 0
        Dim f As New frmEditPic
        Dim guard As New Timer With {.Interval = 15000}
        AddHandler guard.Tick, Sub() FamilyBookPro.My.MyProject.Forms.loader.Close()
        Try
            f.Show()
            guard.Start()
            For Each target As String In {"User", "Family"}
                EditPicForm = target
                f.OpnFiles.FileName = Jpeg(target & ".jpg", Path.GetDirectoryName(picFolder), 40, 30)
                f.GetType().GetField("AddPicStatus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, "Load") ' as the file dialog's OK leaves it
                Dim t As Timer = SaveDetailsWhenAsked(target)
                TestDb.Invoke(f, "BtnAddPic_Click", f, EventArgs.Empty)
                t.Stop()
            Next
            guard.Stop()
            Assert.AreEqual("User.jpg", TestDb.Scalar("SELECT group_concat(realpicname) FROM tbl_pic WHERE userid = 5"))
            Assert.AreEqual("Family.jpg", TestDb.Scalar("SELECT group_concat(realpicname) FROM tbl_pic WHERE famid = 3"))
        Finally
            f.Dispose()
        End Try
    End Sub

    ' Job 3: Home in a person's picture editor closes it, the card's Edit Pictures handler disposes
    ' it once ShowDialog is back, and the main window answers again.
    <Test>
    Public Sub EditorHomeGivesTheMainWindowBack()
        Dim top As frmTop = Card()
        TestDb.Invoke(top, "BtnShow_Click_2", top, EventArgs.Empty)
        Dim editor As frmEditPic = Nothing
        Dim t As Timer = TestDb.WhenShown(Of frmEditPic)(Sub(f)
                                                             editor = f
                                                             TestDb.Invoke(f, "BtnHome_Click", f, EventArgs.Empty)
                                                         End Sub)
        TestDb.Invoke(top, "HandleDynamicButtonAddPicClick", top.Controls.Find("BtnAddPic21", True)(0), EventArgs.Empty)
        t.Stop()
        Assert.IsTrue(top.Enabled, "main window answers")
        Assert.IsTrue(editor.IsDisposed)
        TestDb.Invoke(top, "BtnShow_Click_2", top, EventArgs.Empty)
        Assert.AreEqual("Show", TestDb.Field(top, "Status"))
    End Sub

    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XQueryTree Lib "libX11.so.6" (ByVal display As IntPtr, ByVal w As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef n As Integer) As Integer
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (ByVal display As IntPtr) As Integer

    ''' <summary>Place of a form's window among the X display's top windows, the bottom one first.</summary>
    Private Function StackPlace(ByVal f As Form) As Integer
        Dim d As IntPtr = XOpenDisplay(IntPtr.Zero)
        Dim w As IntPtr = f.Handle, root, parent, children As IntPtr, n As Integer
        Do
            XQueryTree(d, w, root, parent, children, n)
            If parent = root Then Exit Do
            w = parent
        Loop
        XQueryTree(d, root, root, parent, children, n)
        Dim place As Integer = Enumerable.Range(0, n).First(Function(i) Runtime.InteropServices.Marshal.ReadIntPtr(children, i * IntPtr.Size) = w)
        XCloseDisplay(d)
        Return place
    End Function

    ' Job 3: frmAddPics brings the main window to front as it closes; after Add Pictures the
    ' person's picture editor is in front of it again, so its Home can be clicked (no window
    ' manager keeps a dialog above its owner here). An add cancelled after it still has Home
    ' reload the card, which then shows the picture added.
    <Test>
    Public Sub EditorStaysInFrontOfTheMainWindowAfterAddPictures()
        Dim top As frmTop = Card()
        TestDb.Invoke(top, "BtnShow_Click_2", top, EventArgs.Empty)
        Dim inFront As Boolean
        Dim t As Timer = TestDb.WhenShown(Of frmEditPic)(Sub(f)
                                                             f.OpnFiles.FileName = Jpeg("front.jpg", Path.GetDirectoryName(picFolder), 40, 30)
                                                             f.GetType().GetField("AddPicStatus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, "Load")
                                                             Dim s As Timer = SaveDetailsWhenAsked("Front")
                                                             TestDb.Invoke(f, "BtnAddPic_Click", f, EventArgs.Empty)
                                                             s.Stop()
                                                             Application.DoEvents()
                                                             inFront = StackPlace(f) > StackPlace(top)
                                                             f.GetType().GetField("AddPicStatus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, "Load")
                                                             s = TestDb.WhenShown(Of frmAddPics)(Sub(a) TestDb.Invoke(a, "BtnCancel_Click", a, EventArgs.Empty))
                                                             TestDb.Invoke(f, "BtnAddPic_Click", f, EventArgs.Empty)
                                                             s.Stop()
                                                             TestDb.Invoke(f, "BtnHome_Click", f, EventArgs.Empty)
                                                         End Sub)
        TestDb.Invoke(top, "HandleDynamicButtonAddPicClick", top.Controls.Find("BtnAddPic21", True)(0), EventArgs.Empty)
        t.Stop()
        TestDb.Invoke(top, "BtnShow_Click_2", top, EventArgs.Empty)
        Assert.AreEqual("Front", TestDb.Scalar("SELECT pictitle FROM tbl_pic WHERE realpicname = 'front.jpg'"))
        Assert.IsTrue(inFront, "the editor is in front of the main window")
        Dim name As String = CStr(TestDb.Scalar("SELECT picname FROM tbl_pic WHERE realpicname = 'front.jpg'"))
        Assert.AreEqual(name, Path.GetFileName(CStr(TestDb.Field(top, "arrPicName")(21)).Replace("\", "/")))
    End Sub

    ' Job 8: the card's screenshot is saved in FBPrintScreen, and the viewer is given that file.
    <Test>
    Public Sub CardScreenshotIsSavedInPrintScreenFolder()
        Dim top As frmTop = Card()
        Dim folder As String = AppFolder("FBPrintScreen")
        Dim before As Integer = Directory.GetFiles(folder, "FBPs*").Length
        File.Delete(AppFolder("started.txt"))
        TestDb.Invoke(top, "GetScreenshot_Click", top, EventArgs.Empty)
        Assert.AreEqual(before + 1, Directory.GetFiles(folder, "FBPs*").Length)
        Dim saved As String = Directory.GetFiles(folder, "FBPs*").OrderBy(Function(p) File.GetLastWriteTime(p)).Last()
        Assert.AreEqual("rundll32 shimgvw.dll,ImageView_Fullscreen """ & saved & """", StartedProgramsTests.Started())
    End Sub
    ' Job 6: each press of Change Pictures shows a person's next picture on the card, wrapping
    ' after the last.
    <Test>
    Public Sub ChangePicturesCyclesAPersonsPictures()
        Dim top As frmTop = Card()
        Jpeg("m1.jpg") : Jpeg("m2.jpg")
        AddPic("m1.jpg", 3, 0, 0) : AddPic("m2.jpg", 3, 0, 0)
        Dim shown As New List(Of String)
        For k As Integer = 1 To 3
            Loaded(TestDb.Field(top, "arrPic")(1))
            TestDb.Invoke(top, "BtnChangePic_Click", top, EventArgs.Empty)
            shown.Add(Path.GetFileName(CStr(TestDb.Field(top, "arrPicName")(1)).Replace("\", "/")))
        Next
        Assert.AreEqual({"m1.jpg", "m2.jpg", "m1.jpg"}, shown.ToArray())
    End Sub
    ' With more than five pictures, the press after the last shows the first again, and the next the second.
    <Test>
    Public Sub ChangePicturesWrapsOnceAfterTheLastOfSix()
        Dim top As frmTop = Card()
        For k As Integer = 1 To 6
            Jpeg("m" & k & ".jpg") : AddPic("m" & k & ".jpg", 3, 0, 0)
        Next
        Dim shown As New List(Of String)
        For k As Integer = 1 To 8
            Loaded(TestDb.Field(top, "arrPic")(1))
            TestDb.Invoke(top, "BtnChangePic_Click", top, EventArgs.Empty)
            shown.Add(Path.GetFileName(CStr(TestDb.Field(top, "arrPicName")(1)).Replace("\", "/")))
        Next
        Assert.AreEqual({"m1.jpg", "m2.jpg", "m3.jpg", "m4.jpg", "m5.jpg", "m6.jpg", "m1.jpg", "m2.jpg"}, shown.ToArray())
    End Sub
    ' Job 7: Copy Pictures on the card copies each person's default picture into a new folder in
    ' FBPrintScreen named by the family.
    <Test>
    Public Sub CardPicturesAreCopiedIntoPrintScreenFolder()
        Dim top As frmTop = Card("david.jpg")
        Dim t As New Timer With {.Interval = 15000}
        AddHandler t.Tick, Sub() FamilyBookPro.My.MyProject.Forms.loader.Close()
        t.Start()
        TestDb.Invoke(top, "Button2_Click", top, EventArgs.Empty)
        t.Stop()
        Dim made() As String = Directory.GetFiles(AppFolder("FBPrintScreen"), "*david.jpg", SearchOption.AllDirectories)
        Assert.IsTrue(Array.Exists(made, Function(p) File.GetLastWriteTime(p) > Date.Now.AddMinutes(-1) AndAlso p.Contains("Cohen")))
    End Sub
    ' Job 6: the family slideshow on the card lists the family's pictures and each tick loads the
    ' next picture, from the first, back to the first after the last.
    <Test>
    Public Sub FamilySlideshowStepsThroughTheFamilysPictures()
        Dim top As frmTop = Card()
        Jpeg("f1.jpg", Nothing, 8, 6) : Jpeg("f2.jpg", Nothing, 6, 8)
        AddPic("f1.jpg", 0, 1, 0) : AddPic("f2.jpg", 0, 1, 0)
        loadFamilyPictures()
        TestDb.Invoke(top, "BtnPicFam_Click", top, EventArgs.Empty)
        Assert.AreEqual(2, top.LstPicFam.Items.Count)
        Dim shown As New List(Of String)
        For k As Integer = 1 To 3
            TestDb.Invoke(top, "tmrFamilyPic_Tick", top, EventArgs.Empty)
            Loaded(top.PicPicFam)
            shown.Add(top.LstPicFam.Text & ":" & top.PicPicFam.Image.Width)
        Next
        Assert.AreEqual({"1:8", "2:6", "1:8"}, shown.ToArray())
    End Sub
End Class
