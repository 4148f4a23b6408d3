Imports FamilyBookPro

''' <summary>
''' Family trees and PowerPoint exports. Family 1: Avraham and Sara, their son Yitzhak. Family 2:
''' Yitzhak and Rivka, children Yaakov and Esav. Family 3: Yaakov and Rachel, child Yosef. Each
''' row links the person's other family (loadcfamid) as the program writes it. Each person has one
''' picture named after him. The PowerPoint stand-in writes each presentation to
''' Presentation&lt;n&gt;.txt in the test folder.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TreeTests

    <SetUp>
    Public Sub MakeFamily()
        ' Each test gets its own new copy of the database, so rows added by one test never reach
        ' the next.
        TestDb.FreshDatabase()
        ' These globals are set again before every test because FreshForms resets module globals
        ' only once per fixture, and some tests change them; the check at 282, for example, reads
        ' BackgoundPicSelect after an export.
        aLang = "Eng"
        licenseStatus = "yeEdit"
        HReso = 1000 : WReso = 1600
        BackgoundPicSelect = ""
        ' Old presentation files are removed so that LastSlides can only find what this test
        ' wrote.
        For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "Presentation*.txt")
            File.Delete(f)
        Next
        ' The picture row links to user i + 1, the id each user row is expected to get in the
        ' fresh copy. That gives Avraham 1, Sara 2, Yitzhak 3, Rivka 4, Yaakov 5, Esav 6, Rachel 7
        ' and Yosef 8, the ids the tests use below.
        Dim people() As String = {"Avraham", "Sara", "Yitzhak", "Rivka", "Yaakov", "Esav", "Rachel", "Yosef"}
        For i As Integer = 0 To people.Length - 1
            Exec("INSERT INTO tbl_user (UserBName, userBFam, userima, useraba, benbat) VALUES (?, 'Cohen', '', '', 1)", people(i))
            Exec("INSERT INTO tbl_pic (picname, picsize, userid, defPic) VALUES (?, 'H', ?, 1)", people(i) & ".jpg", i + 1)
        Next
        ' The families are inserted in order and so become famid 1, 2 and 3. The third argument is
        ' ChildNum, for example 2 for Yaakov and Esav in family 2.
        AddFamily("Avraham", "Sara", 1)
        AddFamily("Yitzhak", "Rivka", 2)
        AddFamily("Yaakov", "Rachel", 1)
        ' famid, userid, cnumber (1-20 children, 21 father, 22 mother), loadcfamid
        For Each row() As Integer In {New Integer() {1, 1, 21, 0}, New Integer() {1, 2, 22, 0}, New Integer() {1, 3, 1, 2},
                                      New Integer() {2, 3, 21, 1}, New Integer() {2, 4, 22, 0}, New Integer() {2, 5, 1, 3}, New Integer() {2, 6, 2, 0},
                                      New Integer() {3, 5, 21, 2}, New Integer() {3, 7, 22, 0}, New Integer() {3, 8, 1, 0}}
            ' For example, Yitzhak (user 3) is child 1 in family 1 with loadcfamid 2, his own
            ' family, and father (21) in family 2 with loadcfamid 1. Esav has only his child row,
            ' with loadcfamid 0.
            Exec("INSERT INTO tbl_child_fam (famid, userid, cnumber, loadcfamid) VALUES (?, ?, ?, ?)", row(0), row(1), row(2), row(3))
        Next
    End Sub

    Private Shared Sub AddFamily(ByVal father As String, ByVal mother As String, ByVal children As Integer)
        ' Only the parents' names and the child count vary between families; all other columns are
        ' filled with the same fixed values for every family.
        Exec("INSERT INTO tbl_fam (FamilyName, FatherName, MotherName, FamilyOldName, WedDate, ChildNum, abaGaros, imaGrosa, ShowBothFam, str1, var1, var3) VALUES ('Cohen', ?, ?, '', '1111-11-11 00:00:00', ?, 0, 0, 0, '0', '1', '9')",
             father, mother, children)
    End Sub

    ''' <summary>The newest presentation, as text, picture folders left out.</summary>
    Private Shared Function LastSlides() As String
        Dim newest As String = Nothing, number As Integer = 0
        For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "Presentation*.txt")
            ' "Presentation" is 12 characters long, so Presentation7.txt gives 7.
            Dim n As Integer = CInt(Path.GetFileNameWithoutExtension(f).Substring(12))
            ' Files are compared by number, not by name, so Presentation10 wins over
            ' Presentation9, which a string sort would not do.
            If n > number Then number = n : newest = f
        Next
        Assert.IsNotNull(newest, "no presentation written")
        ' The greedy match runs up to the last backslash, so "Picture
        ' <folder>\FBPictures\Yaakov.jpg left 380" becomes "Picture Yaakov.jpg left 380".
        Return Text.RegularExpressions.Regex.Replace(File.ReadAllText(newest), "Picture [^ ]*\\", "Picture ")
    End Function

    ''' <summary>Opens frmTree as Frmlist does and lets its timer work out the tree.</summary>
    Private Shared Function OpenTree(ByVal mode As String) As frmTree
        ' frmTree reads FormFocusList to choose between the person tree and the family tree.
        FormFocusList = mode
        Dim tree As New frmTree
        tree.Show()
        Dim until As Date = Now.AddSeconds(30)
        ' Messages are pumped until the form's Timer1 turns itself off, or 30 seconds pass. On a
        ' timeout the form is returned anyway, and the asserts that follow fail instead of the run
        ' hanging.
        Do While tree.Timer1.Enabled AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return tree
    End Function

    Private Shared Function PersonTree(ByVal generations As Integer, Optional ByVal userId As Integer = 5) As frmTree
        ' The default user 5 is Yaakov. The name global stays "Yaakov" whatever userId is passed.
        pp_StrUserId = userId : pp_strUserName = "Yaakov" : pp_StrFamName = "Cohen" : pp_StrUserMin = 1
        Dim tree As frmTree = OpenTree("ShowUsersTree")
        Dim choice() As RadioButton = {tree.RbtDor1, tree.RbtDor2, tree.RbtDor3}
        ' generations 1, 2 and 3 check RbtDor1, RbtDor2 and RbtDor3. Any other value throws
        ' IndexOutOfRangeException.
        choice(generations - 1).Checked = True
        Return tree
    End Function

    <Test>
    Public Sub PersonTreeOfThreeGenerationsShowsGrandparentsParentsSiblingsSpouseAndChild()
        ' For Yaakov (5), three generations take in parents Yitzhak and Rivka, grandparents
        ' Avraham and Sara, brother Esav, wife Rachel and son Yosef.
        Dim tree As frmTree = PersonTree(3)
        Assert.IsTrue(tree.RbtDor3.Enabled)
        ' The private click handler is called through reflection with the same arguments a button
        ' click would pass.
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        Dim slides As String = LastSlides()
        StringAssert.Contains("Picture Yitzhak.jpg left 380 top 270 width 100 height 125", slides)
        StringAssert.Contains("Picture Rivka.jpg left 260 top 270", slides)
        StringAssert.Contains("Picture Avraham.jpg left 540 top 405", slides)
        StringAssert.Contains("Picture Sara.jpg left 420 top 405", slides)
        StringAssert.Contains("Picture Yaakov.jpg left 235 top 100 width 120 height 160", slides)
        StringAssert.Contains("Picture Esav.jpg left 180 top 190", slides)
        StringAssert.Contains("Picture Rachel.jpg left 360 top 100", slides)
        StringAssert.Contains("Picture Yosef.jpg left 305 top 20", slides)
    End Sub

    <Test>
    Public Sub AParentWithoutAMainPhotoIsShownByHisOtherPhoto()
        ' Yitzhak's default picture row (defPic 1) is replaced by one with defPic 0. The slide is
        ' still expected to put Yitzhak.jpg where the default picture stands in the first test.
        Exec("DELETE FROM tbl_pic WHERE userid = 3")
        Exec("INSERT INTO tbl_pic (picname, picsize, userid, defPic) VALUES ('Yitzhak.jpg', 'H', 3, 0)")
        Dim tree As frmTree = PersonTree(3)
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        StringAssert.Contains("Picture Yitzhak.jpg left 380 top 270", LastSlides())
    End Sub

    <Test>
    Public Sub TwelveSiblingsAreAllDrawnOnTheSlide()
        ' Ten more children of Yitzhak and Rivka, each with a picture.
        For c As Integer = 3 To 12
            ' For c = 3 to 12 the new users get ids 9 to 18 (c + 6) and child numbers 3 to 12 in
            ' family 2. With Yaakov and Esav that makes the 12 children of ChildNum.
            Exec("INSERT INTO tbl_user (UserBName, userBFam, userima, useraba, benbat) VALUES (?, 'Cohen', '', '', 1)", "Child" & c)
            Exec("INSERT INTO tbl_pic (picname, picsize, userid, defPic) VALUES (?, 'H', ?, 1)", "Child" & c & ".jpg", c + 6)
            Exec("INSERT INTO tbl_child_fam (famid, userid, cnumber, loadcfamid) VALUES (2, ?, ?, 0)", c + 6, c)
        Next
        Exec("UPDATE tbl_fam SET ChildNum = 12 WHERE famid = 2")
        Dim tree As frmTree = PersonTree(3)
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        Dim slides As String = LastSlides()
        ' With 12 siblings, Yaakov keeps the 120 by 160 size while his siblings and Rachel are
        ' drawn at 45 by 60, and Child12 reaches the slide's left edge.
        StringAssert.Contains("Picture Yaakov.jpg left 550 top 100 width 120 height 160", slides)
        StringAssert.Contains("Picture Esav.jpg left 500 top 190 width 45 height 60", slides)
        StringAssert.Contains("Picture Child12.jpg left 0 top 190 width 45 height 60", slides)
        StringAssert.Contains("Picture Rachel.jpg left 675 top 100 width 45 height 60", slides)
    End Sub

    <Test>
    Public Sub OneAndTwoGenerationTreesLayTheBackgroundAcrossTheSlideAndFollowTheRtLChoice()
        Dim tree As frmTree = PersonTree(2)
        ' Clicking the first tree picture selects the FBTree1 background, which the slide then
        ' stretches over the whole 720 by 540.
        TestDb.Invoke(tree, "PicTree1_Click", tree, EventArgs.Empty)
        ' With right to left off, Rachel moves into the upper parent place.
        tree.ChkRtL.Checked = False
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        Dim slides As String = LastSlides()
        StringAssert.Contains("Picture FBTree1.jpg left 0 top 0 width 720 height 540", slides)
        ' Left to right puts the spouse in the upper parent place.
        StringAssert.Contains("Picture Rachel.jpg left 390 top 23", slides)

        tree = PersonTree(1)
        TestDb.Invoke(tree, "PicTree2_Click", tree, EventArgs.Empty)
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        slides = LastSlides()
        StringAssert.Contains("Picture FBTree2.jpg left 0 top 0 width 720 height 540", slides)
        StringAssert.Contains("Picture Yosef.jpg", slides)
        ' After the export the background choice is expected to be cleared again.
        Assert.AreEqual("", BackgoundPicSelect)
    End Sub

    <Test>
    Public Sub TwoChildrenKeepTheirPhotosInsideTheTopRow()
        ' Yitzhak's family has two children, Yaakov and Esav; the top row is 180 high.
        Dim tree As frmTree = PersonTree(2, 3)
        tree.ChkRtL.Checked = False
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        StringAssert.Contains("Picture Yaakov.jpg left 6.84 top 0.72 width 136.8 height 177.84", LastSlides())
        ' The siblings slide shows one photo fewer than there are children.
        tree = PersonTree(2, 3)
        ' set16 is called directly to build the siblings slide. With one photo fewer in the row,
        ' Yaakov's left changes from 6.84 to 6.08 at the same size.
        TestDb.Invoke(tree, "set16")
        StringAssert.Contains("Picture Yaakov.jpg left 6.08 top 0.72 width 136.8 height 177.84", LastSlides())
    End Sub

    ''' <summary>More children of Yitzhak and Rivka, Child3 (user 9) to Child&lt;last&gt;, each with a picture.</summary>
    Private Shared Sub AddSiblings(ByVal last As Integer)
        For c As Integer = 3 To last
            ' These inserts match the ones in TwelveSiblingsAreAllDrawnOnTheSlide: user c + 6,
            ' child number c, and a defPic 1 picture named after the child.
            Exec("INSERT INTO tbl_user (UserBName, userBFam, userima, useraba, benbat) VALUES (?, 'Cohen', '', '', 1)", "Child" & c)
            Exec("INSERT INTO tbl_pic (picname, picsize, userid, defPic) VALUES (?, 'H', ?, 1)", "Child" & c & ".jpg", c + 6)
            Exec("INSERT INTO tbl_child_fam (famid, userid, cnumber, loadcfamid) VALUES (2, ?, ?, 0)", c + 6, c)
        Next
        ' ChildNum is set to last, so after AddSiblings(8) it counts Yaakov, Esav and Child3 to
        ' Child8.
        Exec("UPDATE tbl_fam SET ChildNum = ? WHERE famid = 2", last)
    End Sub

    <Test>
    Public Sub EightSiblingsAreAllDrawnOnTheTwoGenerationSlide()
        ' The tree is of the fifth child.
        AddSiblings(8)
        ' User 11 is Child5 (5 + 6), the child whose tree is drawn. He keeps the 140 by 180 size
        ' while the others shrink to 80 by 100.
        Dim tree As frmTree = PersonTree(2, 11)
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        Dim slides As String = LastSlides()
        StringAssert.Contains("Picture Child5.jpg left 255 top 160 width 140 height 180", slides)
        StringAssert.Contains("Picture Child8.jpg left 0 top 240 width 80 height 100", slides)
        StringAssert.Contains("Picture Yaakov.jpg left 635 top 240", slides)
    End Sub

    <Test>
    Public Sub TwentySiblingsAreDrawnAtAVisibleSizeOnTheTwoGenerationSlide()
        ' With 20 children, Yaakov's siblings get 25 by 40 and run from Esav at 540 down to
        ' Child20 at 0.
        AddSiblings(20)
        Dim tree As frmTree = PersonTree(2)
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        Dim slides As String = LastSlides()
        StringAssert.Contains("Picture Yaakov.jpg left 570 top 160 width 140 height 180", slides)
        StringAssert.Contains("Picture Esav.jpg left 540 top 240 width 25 height 40", slides)
        StringAssert.Contains("Picture Child20.jpg left 0 top 240 width 25 height 40", slides)
    End Sub

    <Test>
    Public Sub AChildWithoutAFamilyIsOfferedTwoGenerations()
        ' Esav (6) appears only as a child, with loadcfamid 0. The test expects one generation to
        ' be offered and three generations to be disabled for him.
        Dim tree As frmTree = PersonTree(2, 6)
        Assert.IsTrue(tree.RbtDor1.Enabled)
        Assert.IsFalse(tree.RbtDor3.Enabled)
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        Dim slides As String = LastSlides()
        StringAssert.Contains("Picture Esav.jpg left 150 top 160 width 140 height 180", slides)
        StringAssert.Contains("Picture Yaakov.jpg left 275 top 240", slides)
        StringAssert.Contains("Picture Yitzhak.jpg left 370 top 360", slides)
        StringAssert.Contains("Picture Rivka.jpg left 230 top 360", slides)
    End Sub

    <Test>
    Public Sub APersonMissingAFamilyIsShownInTheOneHeHas()
        ' One generation of a child without a family of his own shows the family he is a child in.
        Dim tree As frmTree = PersonTree(1, 6)
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        Dim slides As String = LastSlides()
        StringAssert.Contains("Picture Yitzhak.jpg left 158 top 285", slides)
        StringAssert.Contains("Picture Rivka.jpg left 370 top 285", slides)
        StringAssert.Contains("Picture Yaakov.jpg left 386.85 top 21", slides)
        StringAssert.Contains("Picture Esav.jpg left 176.95 top 21", slides)

        ' Two generations of a parent without parents: he is not among siblings, so he stands by his wife.
        tree = PersonTree(2, 1)
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        slides = LastSlides()
        StringAssert.Contains("Picture Avraham.jpg left 390 top 23", slides)
        StringAssert.Contains("Picture Sara.jpg left 490 top 180", slides)
        StringAssert.Contains("Picture Yitzhak.jpg", slides)
    End Sub

    <Test>
    Public Sub FamilyTreeShowsParentsChildrenSpousesAndGrandchildren()
        ' The family tree reads the family id and the full name from these globals instead of the
        ' user ones.
        pp_StrFamId = 2 : pp_StrFullFamilyName = "Yitzhak and Rivka Cohen"
        Dim tree As frmTree = OpenTree("ShowFamilyTree")
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        Dim slides As String = LastSlides()
        StringAssert.Contains("Picture Yitzhak.jpg left 230 top 10 width 120 height 160", slides)
        StringAssert.Contains("Picture Rivka.jpg left 370 top 10", slides)
        StringAssert.Contains("Picture Yaakov.jpg left 124 top 200", slides)
        StringAssert.Contains("Picture Rachel.jpg left 240 top 200", slides)
        StringAssert.Contains("Picture Esav.jpg left 356 top 200", slides)
        StringAssert.Contains("Picture Yosef.jpg", slides)

        ' A family without grandchildren is drawn by the one-generation layout.
        pp_StrFamId = 3 : pp_StrFullFamilyName = "Yaakov and Rachel Cohen"
        ' Family 3 has only Yosef, whose row has loadcfamid 0, so there are no grandchildren. The
        ' expected places are the same as in the one-generation slide at 350.
        tree = OpenTree("ShowFamilyTree")
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        slides = LastSlides()
        StringAssert.Contains("Picture Yaakov.jpg left 158 top 285", slides)
        StringAssert.Contains("Picture Rachel.jpg left 370 top 285", slides)
        StringAssert.Contains("Picture Yosef.jpg", slides)
    End Sub

    <Test>
    Public Sub AFamilyTreeWithOneGrandchildDrawsHisPictureAtAVisibleSize()
        pp_StrFamId = 2 : pp_StrFullFamilyName = "Yitzhak and Rivka Cohen"
        Dim tree As frmTree = OpenTree("ShowFamilyTree")
        TestDb.Invoke(tree, "BtnCreateTree_Click", tree, EventArgs.Empty)
        ' The width must be a whole number with no leading zero, and the height must start with a
        ' digit from 1 to 9. A zero or negative size fails the match.
        StringAssert.IsMatch("Picture Yosef.jpg left \S+ top \S+ width [1-9]\d* height [1-9]", LastSlides())
    End Sub
    ''' <summary>frmTop's "print the family" button on the family it shows.</summary>
    Private Shared Sub ExportShownFamily(ByVal famId As Integer)
        ' This is the program's default frmTop instance. FreshForms drops it before each fixture,
        ' so the first access here creates a new one.
        Dim top As frmTop = Global.FamilyBookPro.My.MyProject.Forms.frmTop
        ' The family ids are set and the family's user ids are loaded before the button handler
        ' runs, so the handler reads the family under test.
        loadedFamId = famId
        TestDb.Invoke(top, "CheckFamInfo")
        m_StrFamId = famId
        GetFamilyUsersId()
        TestDb.Invoke(top, "GetPicturesExport_Click", top, EventArgs.Empty)
    End Sub

    <Test>
    Public Sub CurrentFamilyGoesOnASlideChildrenAboveParents()
        ExportShownFamily(2)
        Dim slides As String = LastSlides()
        ' The children share the top row at 168 by 218.4 (168 × 1.3). The parents stand below them
        ' at 200 by 260.
        StringAssert.Contains("Picture Yaakov.jpg left 177 top 20 width 168 height 218.4", slides)
        StringAssert.Contains("Picture Esav.jpg left 365 top 20", slides)
        StringAssert.Contains("Picture Yitzhak.jpg left 370 top 270 width 200 height 260", slides)
        StringAssert.Contains("Picture Rivka.jpg left 150 top 270", slides)
    End Sub

    <Test>
    Public Sub AFamilyOfTwentyChildrenStillShowsItsParents()
        For c As Integer = 3 To 20
            ' Rows for child numbers 3 to 20 all reuse Esav (user 6), so no new users or pictures
            ' are needed. Only the child count grows.
            Exec("INSERT INTO tbl_child_fam (famid, userid, cnumber, loadcfamid) VALUES (2, 6, ?, 0)", c)
        Next
        Exec("UPDATE tbl_fam SET ChildNum = 20 WHERE famid = 2")
        ExportShownFamily(2)
        Dim slides As String = LastSlides()
        ' With 20 children the parents move up from top 270 to top 260, and both are still
        ' expected on the slide.
        StringAssert.Contains("Picture Rivka.jpg left 150 top 260", slides)
        StringAssert.Contains("Picture Yitzhak.jpg left 370 top 260", slides)
    End Sub

    <Test>
    Public Sub GalleryPicturesGoOnePerSlide()
        ' Yaakov's main picture becomes size 'L', and a second 'H' picture is added. The expected
        ' slides give the 'L' picture 700 by 520 and the 'H' picture 420 by 520.
        Exec("UPDATE tbl_pic SET picsize = 'L' WHERE userid = 5")
        Exec("INSERT INTO tbl_pic (picname, picsize, userid, defPic) VALUES ('Yaakov2.jpg', 'H', 5, 0)")
        ' These columns are filled on every picture row, the seeded ones included.
        Exec("UPDATE tbl_pic SET picdate = '1111-11-11 00:00:00', str1 = '0', var1 = 0, var2 = 0, var3 = 0")
        For Each name As String In {"Yaakov.jpg", "Yaakov2.jpg"}
            Using picture As New Bitmap(4, 4)
                ' Tiny real JPEG files are written into FBPictures under the names the rows give,
                ' so the gallery has files to load.
                picture.Save(Path.Combine(FBFileLocation, "FBPictures", name), Imaging.ImageFormat.Jpeg)
            End Using
        Next
        FormFocus20PicsShow = "ShowUserPic" : FamUserIdEdit = 5
        Dim gallery As New frm20Pics
        gallery.Show()
        TestDb.Invoke(gallery, "BtnExportAllPP_Click", gallery, EventArgs.Empty)
        ' Carriage returns are stripped so the check does not depend on line endings. Slide 2 must
        ' directly follow slide 1 in the text.
        StringAssert.Contains("Slide 1 layout 12" & vbLf & "Picture Yaakov.jpg left 10 top 10 width 700 height 520" & vbLf &
                              "Slide 2 layout 12" & vbLf & "Picture Yaakov2.jpg left 140 top 10 width 420 height 520", LastSlides().Replace(vbCr, ""))
        ' The picture the user clicks is the current one (once the shown one has loaded).
        Dim until As Date = Now.AddMilliseconds(500)
        ' Messages are pumped for half a second so the shown picture finishes loading before a
        ' tile is clicked.
        Do While Now < until
            Application.DoEvents()
        Loop
        Dim tiles() As PictureBox = TestDb.Field(gallery, "arr20Pic")
        ' The third tile is clicked as a left mouse click, and the next check expects Yaakov2.jpg
        ' to become the current picture.
        TestDb.Invoke(gallery, "newPictureBox_MouseClick", tiles(2), New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        TestDb.Invoke(gallery, "BtnExport1PP_Click", gallery, EventArgs.Empty)
        ' EndsWith checks that the single export was the last slide written.
        StringAssert.EndsWith("Slide 1 layout 12" & vbLf & "Picture Yaakov2.jpg left 140 top 10 width 420 height 520" & vbLf, LastSlides().Replace(vbCr, ""))
        gallery.Dispose()
    End Sub

    <Test>
    Public Sub FamilyGalleryGoesTwentyPicturesToASlide()
        ShowUserPicInFam = "False" : m_StrFamId = 3 : FormFocus20PicsShow = "ShowFamilyPic"
        For k As Integer = 1 To 22
            ' Pictures f1 to f22 belong to family 3 and alternate 'H' (odd k) and 'L' (even k).
            Exec("INSERT INTO tbl_pic (picname, picsize, famid, defPic, picdate, str1, var1, var2, var3) VALUES (?, ?, 3, 0, '1111-11-11 00:00:00', '0', 0, 0, 0)", "f" & k & ".jpg", If(k Mod 2 = 0, "L", "H"))
            Using picture As New Bitmap(4, 4)
                picture.Save(Path.Combine(FBFileLocation, "FBPictures", "f" & k & ".jpg"), Imaging.ImageFormat.Jpeg)
            End Using
            ' The gallery is exported only after 3 pictures and after 22, the second time to test
            ' the split at 20.
            If k <> 3 AndAlso k <> 22 Then Continue For
            Dim gallery As New frm20Pics
            gallery.Show()
            TestDb.Invoke(gallery, "BtnExportAllPP20_Click", gallery, EventArgs.Empty)
            gallery.Dispose()
            Dim perSlide As New List(Of Integer), names As New List(Of String)
            ' Splitting on "Slide " and skipping the text before the first slide leaves one piece
            ' per slide.
            For Each slide As String In LastSlides().Split({"Slide "}, StringSplitOptions.None).Skip(1)
                Dim places As New HashSet(Of String)
                For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(slide, "Picture (\S+) left (\S+) top (\S+) width (\S+) height (\S+)")
                    names.Add(m.Groups(1).Value)
                    places.Add(m.Groups(2).Value & " " & m.Groups(3).Value)
                    ' Groups 2 to 5 are left, top, width and height. They are parsed with the
                    ' invariant culture because values such as 6.84 use a dot.
                    Dim n() As Double = Enumerable.Range(2, 4).Select(Function(g) Double.Parse(m.Groups(g).Value, Globalization.CultureInfo.InvariantCulture)).ToArray()
                    ' Each picture must have a positive size and lie wholly inside the 720 by 540
                    ' slide.
                    Assert.That(n(0) >= 0 AndAlso n(1) >= 0 AndAlso n(2) > 0 AndAlso n(3) > 0 AndAlso n(0) + n(2) <= 720 AndAlso n(1) + n(3) <= 540, m.Value)
                Next
                ' Because places is a set, a shared left and top pair counts once, so equal counts
                ' mean no two pictures share a place.
                Assert.AreEqual(places.Count, Text.RegularExpressions.Regex.Matches(slide, "Picture ").Count, "pictures on one place")
                perSlide.Add(places.Count)
            Next
            ' After 3 pictures there is one slide of 3; after 22 there is one slide of 20 and one
            ' of 2.
            Assert.AreEqual(If(k = 3, {3}, {20, 2}), perSlide.ToArray())
            ' The names across all slides must run f1.jpg to fk.jpg in insertion order, with none
            ' dropped or repeated.
            Assert.AreEqual(Enumerable.Range(1, k).Select(Function(j) "f" & j & ".jpg").ToArray(), names.ToArray())
        Next
    End Sub

    <Test>
    Public Sub StartUpFindsPowerPoint()
        ' The flag is cleared first, so the assert can only pass if CheckPP sets it.
        PPsAppExist = False
        TestDb.Invoke(New frmFirst, "CheckPP")
        Assert.IsTrue(PPsAppExist)
    End Sub
End Class
