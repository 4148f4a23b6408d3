Imports FamilyBookPro

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class FamilyTests

    <SetUp>
    Public Sub Fresh()
        ' Each test starts from a new database and resets the shared globals the form reads,
        ' because these globals keep their values from one test to the next. msgStr is emptied so
        ' a test can read which message key a save left behind.
        TestDb.FreshDatabase()
        ' Hebrew is set as the language, so label checks compare Hebrew text. Fresh runs before
        ' every test, so a test that switches to English affects only itself.
        aLang = "Heb"
        licenseStatus = "yeEdit"
        GetSystemDateFormat()
        resetEditUser()
        m_StrParentOneSet = "Non"
        msgStr = ""
    End Sub

    ''' <summary>Opens frmFamily in the given FormFocusFamily mode as frmTop's frmFamilyShow does (shown modeless here).</summary>
    Friend Shared Function OpenFamily(ByVal mode As String) As frmFamily
        ' The form reads this mode when it is created and shown, so it is set before the
        ' constructor. Some tests change it after opening to steer a later call such as
        ' ChooseChild.
        FormFocusFamily = mode
        Dim f As New frmFamily
        ' Shown modeless, so the test keeps running while the form is open and can fill boxes and
        ' call handlers; ShowDialog would block until the form closed.
        f.Show()
        Return f
    End Function

    Friend Shared Function Names(ByVal f As frmFamily) As TextBox()
        ' Reads the form's private array of child name boxes. The first child is at index 1, which
        ' is why every caller here starts counting at 1.
        Return CType(TestDb.Field(f, "arrTxtName"), TextBox())
    End Function

    ''' <summary>Adds an unlinked family (frmTop's Add Family: "AddOnlyFamily") through frmFamily's
    ''' save button, mother's maiden name "Maiden" &amp; family, children named in order; returns its
    ''' famid. Call after TestDb.FreshDatabase(), aLang and resetEditUser(), as Fresh() does.</summary>
    Friend Shared Function AddFamily(ByVal father As String, ByVal mother As String, ByVal family As String, ParamArray children() As String) As Integer
        ' Emptied so that a message key left by an earlier save in the same test cannot be taken
        ' for this save's result.
        msgStr = ""
        Dim f As frmFamily = OpenFamily("AddOnlyFamily")
        f.txtFatherName.Text = father
        f.txtMotherName.Text = mother
        f.txtFamilyName.Text = family
        ' The maiden name is built from the family name, so for family Levi the mother's userOFam
        ' column holds MaidenLevi, as the first test checks.
        f.txtOldFamilyName.Text = "Maiden" & family
        ' The child count is set before the names so the form knows how many children to save. Box
        ' i then gets children(i - 1): two children fill boxes 1 and 2.
        f.ListBox1.Text = children.Length.ToString()
        For i As Integer = 1 To children.Length
            Names(f)(i).Text = children(i - 1)
        Next
        Save(f)
        ' The largest famid is taken as the family just added, which relies on each new family
        ' getting the highest id in the table.
        Return CInt(TestDb.Scalar("SELECT max(famid) FROM tbl_fam"))
    End Function

    Private Shared Sub Save(ByVal f As frmFamily)
        ' Calls the save button's handler directly, so it runs whether or not the button is
        ' visible. The handler may close the form itself after a save, hence the disposed check
        ' before closing it here. Tests that expect a refused save call the handler without this
        ' helper so the form stays open.
        TestDb.Invoke(f, "BtnSaveOrEdit_Click", f, EventArgs.Empty)
        If Not f.IsDisposed Then f.Close()
    End Sub

    Private Shared Function UserOf(ByVal famid As Integer, ByVal slot As Integer, ByVal column As String) As Object
        ' Looks up the person in one slot of a family through tbl_child_fam. As the assertions
        ' show, slots 1 and up are children, 21 is the father and 22 the mother. A slot with no
        ' row yields no value, which the one-parent test asserts as null.
        Return TestDb.Scalar("SELECT u." & column & " FROM tbl_user u JOIN tbl_child_fam c ON c.userid = u.userid WHERE c.famid = " & famid & " AND c.cnumber = " & slot)
    End Function

    ''' <summary>Opens the family for editing as frmTop's Edit Family button does.</summary>
    Private Shared Function EditFamily(ByVal famid As Integer) As frmFamily
        ' Both globals get the same id because EditFamily mode loads the family shown from them.
        loadedFamId = famid
        m_StrFamId = famid
        Return OpenFamily("EditFamily")
    End Function

    <Test>
    Public Sub AddFamilySavesFamilyParentsAndChildren()
        ' Two children plus a father and a mother give four tbl_child_fam rows; slot 2 is the
        ' second child and slot 22 the mother.
        Dim id As Integer = AddFamily("Avi", "Dina", "Levi", "Ron", "Tal")
        Assert.AreEqual("Levi", TestDb.Scalar("SELECT FamilyName FROM tbl_fam WHERE famid=" & id))
        Assert.AreEqual(4L, TestDb.Scalar("SELECT count(*) FROM tbl_child_fam WHERE famid=" & id))
        Assert.AreEqual("Tal", UserOf(id, 2, "UserBName"))
        Assert.AreEqual("Dina", UserOf(id, 22, "UserBName"))
        Assert.AreEqual("MaidenLevi", UserOf(id, 22, "userOFam"))
    End Sub

    <Test>
    Public Sub AddFirstFamilyStoresWeddingAndBirthDates()
        Dim f As frmFamily = OpenFamily("AddFirstFamily")
        f.txtFatherName.Text = "Avi" : f.txtMotherName.Text = "Dina" : f.txtFamilyName.Text = "Levi"
        f.txtWedDate.Text = "10/03/1990"
        f.ListBox1.Text = "1"
        Names(f)(1).Text = "Ron"
        ' A day and month of 00 leave them unknown; only the year, 1995, is checked after the
        ' save.
        CType(TestDb.Field(f, "arrTxtDate"), MaskedTextBox())(1).Text = "00/00/1995"
        Save(f)
        ' The typed 10/03/1990 is read day first, so it comes back as 10 March 1990.
        Assert.AreEqual(#3/10/1990#, CDate(TestDb.Scalar("SELECT WedDate FROM tbl_fam")))
        Assert.AreEqual(1995, CDate(UserOf(1, 1, "userDate")).Year)
    End Sub

    <Test>
    Public Sub AFathersDateWithTheYearLeftBlankSavesTheFamilyWithoutIt()
        Dim f As frmFamily = OpenFamily("AddOnlyFamily")
        f.txtFatherName.Text = "Avi" : f.txtMotherName.Text = "Dina" : f.txtFamilyName.Text = "Levi"
        ' The mask holds no year at all, yet the save still goes through and the stored date has
        ' year 1111.
        f.txtFatherDate.Text = "00/00/"
        Save(f)
        Assert.AreEqual(1111, CDate(UserOf(1, 21, "userDate")).Year)
    End Sub

    <Test>
    Public Sub AWrongParentDateKeepsTheFormOpenUntilItIsCleared()
        Dim f As frmFamily = OpenFamily("AddOnlyFamily")
        f.txtFatherName.Text = "Avi" : f.txtMotherName.Text = "Dina" : f.txtFamilyName.Text = "Levi"
        ' The 31st of February is not a real date. Running the box's validation marks it, and the
        ' save that follows writes no family row while the form stays open.
        f.txtFatherDate.Text = "31/02/2000"
        TestDb.Invoke(f.txtFatherDate, "OnValidating", New System.ComponentModel.CancelEventArgs())
        TestDb.Invoke(f, "BtnSaveOrEdit_Click", f, EventArgs.Empty)
        Assert.AreEqual(0L, TestDb.Scalar("SELECT count(*) FROM tbl_fam"))
        ' Clearing the box and validating again removes the mark, so the next save writes exactly
        ' one family.
        f.txtFatherDate.Text = ""
        TestDb.Invoke(f.txtFatherDate, "OnValidating", New System.ComponentModel.CancelEventArgs())
        Save(f)
        Assert.AreEqual(1L, TestDb.Scalar("SELECT count(*) FROM tbl_fam"))
    End Sub

    <Test>
    Public Sub AddingTheFirstFamilyAgainIsCaughtAsDuplicate()
        AddFamily("Avi", "Dina", "Levi")
        ' The same father, mother and family name as an existing family is refused. The save
        ' leaves the key FamilyAlreadyExist and adds no row, and the form stays open, so the test
        ' closes it itself.
        Dim f As frmFamily = OpenFamily("AddOnlyFamily")
        f.txtFatherName.Text = "Avi" : f.txtMotherName.Text = "Dina" : f.txtFamilyName.Text = "Levi"
        TestDb.Invoke(f, "BtnSaveOrEdit_Click", f, EventArgs.Empty)
        Assert.AreEqual("FamilyAlreadyExist", msgStr)
        Assert.AreEqual(1L, TestDb.Scalar("SELECT count(*) FROM tbl_fam"))
        f.Close()
    End Sub

    <Test>
    Public Sub EditFamilyInfoSavesNamesAndChecksDuplicateById()
        Dim first As Integer = AddFamily("Avi", "Dina", "Levi", "Ron")
        Dim second As Integer = AddFamily("Moshe", "Rut", "Cohen")
        Dim f As frmFamily = EditFamily(second)
        ' BtnEditFam switches the loaded family from display to editing its names and dates.
        TestDb.Invoke(f, "BtnEditFam_Click", f, EventArgs.Empty)
        ' Typing the first family's names into the second is caught as a duplicate of another
        ' family; nothing is written and the form stays open for another try.
        f.txtFatherName.Text = "Avi" : f.txtMotherName.Text = "Dina" : f.txtFamilyName.Text = "Levi"
        TestDb.Invoke(f, "BtnSaveOrEdit_Click", f, EventArgs.Empty)
        Assert.AreEqual("FamilyAlreadyExist", msgStr)
        msgStr = ""
        ' The new names match no other family, so the save updates the same famid instead of
        ' adding one, and the father in slot 21 gets the new name.
        f.txtFatherName.Text = "Moti" : f.txtFamilyName.Text = "Katz"
        Save(f)
        Assert.AreEqual("Katz", TestDb.Scalar("SELECT FamilyName FROM tbl_fam WHERE famid=" & second))
        Assert.AreEqual("Moti", UserOf(second, 21, "UserBName"))
    End Sub

    ''' <summary>The control a click at the middle of c reaches: the deepest visible control there.</summary>
    Private Shared Function ClickReaches(ByVal c As Control) As Control
        ' Takes the centre of c in screen coordinates, the point a user's click on c would land.
        Dim target As Point = c.PointToScreen(New Point(c.Width \ 2, c.Height \ 2))
        Dim hit As Control = Nothing
        Dim inner As Control = c.FindForm()
        ' Starting at the form, each step takes the visible child under that point, converted into
        ' the current control's own coordinates, until no child is found. The last control hit is
        ' the one the click reaches. If another control lies over c's centre, that control is
        ' returned instead of c.
        Do Until inner Is Nothing
            hit = inner
            inner = hit.GetChildAtPoint(hit.PointToClient(target), GetChildAtPointSkip.Invisible)
        Loop
        Return hit
    End Function

    <Test>
    Public Sub EditFamilyInfoWithTheFathersYearLeftBlankSavesTheFamily()
        Dim id As Integer = AddFamily("Avi", "Dina", "Levi")
        Dim f As frmFamily = EditFamily(id)
        TestDb.Invoke(f, "BtnEditFam_Click", f, EventArgs.Empty)
        ' A missing year on the father must not block an edit-info save; the changed family name
        ' proves the update was written.
        f.txtFatherDate.Text = "00/00/" : f.txtFamilyName.Text = "Katz"
        Save(f)
        Assert.AreEqual("Katz", TestDb.Scalar("SELECT FamilyName FROM tbl_fam WHERE famid=" & id))
    End Sub

    <Test>
    Public Sub EditOptionsAndTheSexChoiceCanBeClicked()
        ' The screen size is put into the globals the layout uses and FrmSize is called, so the
        ' form is laid out as it would be on this screen before the buttons are checked.
        WReso = Screen.PrimaryScreen.Bounds.Right : HReso = Screen.PrimaryScreen.Bounds.Bottom * 95 / 100 : FrmSize()
        Dim id As Integer = AddFamily("Avi", "Dina", "Levi", "Noa")
        Dim f As frmFamily = EditFamily(id)
        For Each c As Control In {f.BtnEditFam, f.BtnChangeChildNum, f.BtnEditChildInf, f.BtnChangeChildOrder, f.BtnSpecialOptions, f.BtnHome}
            ' Each option button must be the control a click at its centre reaches, so nothing
            ' visible covers it.
            Assert.AreSame(c, ClickReaches(c), c.Name)
        Next
        f.Close()
        ' Makes the family's first child the subject, so AddFamilyMin opens with the sex choice
        ' for that child.
        PointAtChild(id, 2)
        f = OpenFamily("AddFamilyMin")
        For Each c As Control In {f.lblSetMIn, f.RBtnMale, f.RBtnFeMale, f.BtnHome}
            Assert.AreSame(c, ClickReaches(c), c.Name)
        Next
        f.Close()
    End Sub

    <Test>
    Public Sub EditFamilyOfferLoadsTheHebrewDateLabels()
        Dim f As frmFamily = EditFamily(AddFamily("Avi", "Dina", "Levi"))
        ' In Hebrew the father's date label carries the Hebrew text, and the date box starts as
        ' its empty mask showing only the slashes.
        Assert.AreEqual("תאריך לידה", f.lblFatherDate.Text)
        Assert.AreEqual("  /  /", f.txtFatherDate.Text)
        f.Close()
    End Sub
    Private Shared Function Tmp(ByVal f As frmFamily) As Integer
        ' Reads the sex the form has chosen from its private field: 0 after the female button and
        ' 1 after the male one, as the linking test shows.
        Return CInt(TestDb.Field(f, "FamUserMinEditTmp"))
    End Function

    ''' <summary>Sets the FamUser*Edit globals as frmtopa's add-family button does for child slot 1.</summary>
    Private Shared Sub PointAtChild(ByVal famid As Integer, ByVal min As Integer)
        ' Fills the globals the add-family button leaves for child slot 1, with min as the child's
        ' sex value. The date globals get the fixed values 11/11/1111 and 0.
        loadedFamId = famid
        FamUserIdEdit = CInt(TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & famid & " AND cnumber=1"))
        FamUserNumEdit = 1
        FamUserMinEdit = min
        FamUserNameEdit = CStr(UserOf(famid, 1, "UserBName"))
        FamUserDateEdit = "11/11/1111"
        FamUserDateEditLong = "0"
        FamUserFamilyNameEdit = "Levi"
    End Sub

    <Test>
    Public Sub ChoosingTheSexOfAChildBeforeAddingTheirFamily()
        PointAtChild(AddFamily("Avi", "Dina", "Levi", "Noa"), 2)
        Dim f As frmFamily = OpenFamily("AddFamilyMin")
        ' Choosing female makes the child the mother of the new family. Her name goes into the
        ' mother's box, her family name into the maiden-name box, and the chosen sex becomes 0.
        f.RBtnFeMale.PerformClick()
        Assert.AreEqual(0, Tmp(f))
        Assert.AreEqual("Noa", f.txtMotherName.Text)
        Assert.AreEqual("Levi", f.txtOldFamilyName.Text)
        f.Close()
    End Sub

    <Test>
    Public Sub ChoosingTheSexWhileLinkingSetsTheChosenSex()
        ' In LinkFamily mode the sex buttons set the form's chosen sex, and each click replaces
        ' the last: female gives 0, then male gives 1.
        FamUserMinEdit = 2
        Dim f As frmFamily = OpenFamily("LinkFamily")
        f.RBtnFeMale.PerformClick()
        Assert.AreEqual(0, Tmp(f))
        f.RBtnMale.PerformClick()
        Assert.AreEqual(1, Tmp(f))
        f.Close()
    End Sub

    <Test>
    Public Sub AddFamilyToAChildLinksThemAsFatherAndRemoveLinkUndoesIt()
        Dim parents As Integer = AddFamily("Avi", "Dina", "Levi", "Ron")
        PointAtChild(parents, 1)
        ' Kept for comparison with the new family's father slot: the same userid there means the
        ' child was linked, not copied.
        Dim ron As Integer = FamUserIdEdit
        Dim f As frmFamily = OpenFamily("AddFamily")
        ' For a child, AddFamily mode fills the father's box from the child's name, so only the
        ' mother has to be typed.
        Assert.AreEqual("Ron", f.txtFatherName.Text)
        f.txtMotherName.Text = "Yael"
        Save(f)
        Dim own As Integer = CInt(TestDb.Scalar("SELECT max(famid) FROM tbl_fam"))
        ' The new family's father slot holds the child's own userid, and slot 1 of the parents'
        ' family points at the new family through loadcfamid.
        Assert.AreEqual(CLng(ron), TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & own & " AND cnumber=21"))
        Assert.AreEqual(CLng(own), TestDb.Scalar("SELECT loadcfamid FROM tbl_child_fam WHERE famid=" & parents & " AND cnumber=1"))

        ' The remove-link globals point at the parents' family and the child's slot, as the
        ' remove-link button would set them.
        m_StrFamId = parents
        FamUserIdEdit = ron : FamUserNumEdit = 1 : FamUserMinEdit = 1
        f = OpenFamily("DelLinkFamily")
        TestDb.Invoke(f, "BtnRemoveLinkedFamYes_Click_2", f, EventArgs.Empty)
        ' After removal no slot carries a link. The new family keeps a father with the same name
        ' but a different userid, so he is now a separate person record from the child.
        Assert.AreEqual(0L, TestDb.Scalar("SELECT count(*) FROM tbl_child_fam WHERE loadcfamid <> 0"))
        Assert.AreEqual("Ron", UserOf(own, 21, "UserBName"))
        Assert.AreNotEqual(CLng(ron), TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & own & " AND cnumber=21"))
    End Sub

    <Test>
    Public Sub ChangeChildNumberAddsPlaceholdersAndDeletesSurplusAfterWarning()
        Dim id As Integer = AddFamily("Avi", "Dina", "Levi", "Ron")
        Dim f As frmFamily = EditFamily(id)
        ' Raising the count from 1 to 3 adds two placeholder children, so the family has 3
        ' children plus 2 parents, making 5 rows.
        TestDb.Invoke(f, "BtnChangeChildNum_Click", f, EventArgs.Empty)
        f.ListBox1.Text = "3"
        Save(f)
        Assert.AreEqual(3L, TestDb.Scalar("SELECT ChildNum FROM tbl_fam WHERE famid=" & id))
        Assert.AreEqual(5L, TestDb.Scalar("SELECT count(*) FROM tbl_child_fam WHERE famid=" & id))
        f = EditFamily(id)
        TestDb.Invoke(f, "BtnChangeChildNum_Click", f, EventArgs.Empty)
        f.ListBox1.Text = "1"
        ' Lowering the count to 1 would delete two children. The first save only warns, leaving 5
        ' rows, and the second save carries it out, leaving 1 child plus 2 parents, 3 rows. The
        ' first child is the one kept.
        TestDb.Invoke(f, "BtnSaveOrEdit_Click", f, EventArgs.Empty)
        Assert.AreEqual(5L, TestDb.Scalar("SELECT count(*) FROM tbl_child_fam WHERE famid=" & id))
        Save(f)
        Assert.AreEqual(3L, TestDb.Scalar("SELECT count(*) FROM tbl_child_fam WHERE famid=" & id))
        Assert.AreEqual("Ron", UserOf(id, 1, "UserBName"))
    End Sub

    <Test>
    Public Sub EditChildrenInfoAndOrder()
        Dim id As Integer = AddFamily("Avi", "Dina", "Levi", "Ron", "Tal")
        Dim f As frmFamily = EditFamily(id)
        ' BtnEditChildInf opens the children's names and sex for editing. The second child is
        ' renamed and given the option that stores benbat 0.
        TestDb.Invoke(f, "BtnEditChildInf_Click", f, EventArgs.Empty)
        Names(f)(2).Text = "Tali"
        CType(TestDb.Field(f, "arrOptBat"), RadioButton())(2).Checked = True
        Save(f)
        Assert.AreEqual("Tali", UserOf(id, 2, "UserBName"))
        Assert.AreEqual(0L, UserOf(id, 2, "benbat"))
        f = EditFamily(id)
        ' BtnChangeChildOrder shows one order box per child. Giving the first child position 2
        ' swaps the two children between slots 1 and 2.
        TestDb.Invoke(f, "BtnChangeChildOrder_Click", f, EventArgs.Empty)
        CType(TestDb.Field(f, "arrLst1"), ComboBox())(1).Text = "2"
        Save(f)
        Assert.AreEqual("Tali", UserOf(id, 1, "UserBName"))
        Assert.AreEqual("Ron", UserOf(id, 2, "UserBName"))
    End Sub

    <Test>
    Public Sub SpecialSettingsStoreDivorceAndReAddTheMissingMother()
        Dim f As frmFamily = OpenFamily("AddOnlyFamily")
        ' With chkOneFather ticked, the family is saved with a father only, so slot 22 has no
        ' person and UserOf returns null.
        f.txtFatherName.Text = "Avi" : f.txtFamilyName.Text = "Levi" : f.chkOneFather.Checked = True
        Save(f)
        Dim id As Integer = CInt(TestDb.Scalar("SELECT max(famid) FROM tbl_fam"))
        Assert.IsNull(UserOf(id, 22, "UserBName"))
        f = EditFamily(id)
        ' In special options, a second marriage ended by divorce is stored as str1 1. Unticking
        ' one-father with a mother's name and date adds her to slot 22 with benbat 0 and birth
        ' year 1970.
        TestDb.Invoke(f, "BtnSpecialOptions_Click", f, EventArgs.Empty)
        f.ChkSecoundMerried.Checked = True
        f.rbtDivorse.Checked = True
        f.chkOneFather.Checked = False
        f.txtMotherName.Text = "Dina"
        f.txtMotherDate.Text = "05/06/1970"
        Save(f)
        Assert.AreEqual("1", TestDb.Scalar("SELECT str1 FROM tbl_fam WHERE famid=" & id))
        Assert.AreEqual("Dina", UserOf(id, 22, "UserBName"))
        Assert.AreEqual(0L, UserOf(id, 22, "benbat"))
        Assert.AreEqual(1970, CDate(UserOf(id, 22, "userDate")).Year)
    End Sub

    <Test>
    Public Sub SpecialSettingsOfANewFamilyStoreTheChildrenShown()
        ShowGrosaChild = True ' as the family shown before may leave it
        Dim f As frmFamily = OpenFamily("AddOnlyFamily")
        f.txtFatherName.Text = "Avi" : f.txtMotherName.Text = "Dina" : f.txtFamilyName.Text = "Levi"
        ' BtnMoreSettings opens the special settings before the first save. With the
        ' second-marriage, father and show-children boxes ticked, the saved family stores 1 in
        ' imaid.
        TestDb.Invoke(f, "BtnMoreSettings_Click_2", f, EventArgs.Empty)
        f.ChkSecoundMerried.Checked = True
        f.chkFather.Checked = True
        f.ChkShowGarosChilds.Checked = True
        Save(f)
        Assert.AreEqual(1L, TestDb.Scalar("SELECT imaid FROM tbl_fam"))
    End Sub

    ' Unticking the one-father box gives the mother's second-marriage box back, while a second
    ' marriage is ticked.
    <Test>
    Public Sub UntickingOneFatherGivesTheMothersBoxBack()
        Dim f As frmFamily = OpenFamily("AddOnlyFamily")
        TestDb.Invoke(f, "BtnMoreSettings_Click_2", f, EventArgs.Empty)
        ' One result is collected per pass, first with the second-marriage box ticked, then
        ' unticked. One-father is ticked before it is unticked so that every pass goes through the
        ' change that restores the mother's box.
        Dim enabled As New List(Of Boolean)
        For Each married As Boolean In {True, False}
            f.ChkSecoundMerried.Checked = married
            f.chkOneFather.Checked = True
            f.chkOneFather.Checked = False
            enabled.Add(f.chkMother.Enabled)
        Next
        Assert.AreEqual({True, False}, enabled.ToArray())
        f.Close()
    End Sub

    <Test>
    Public Sub SpecialSettingsKeepASingleParentFamilySingle()
        Dim f As frmFamily = OpenFamily("AddOnlyFamily")
        f.txtFatherName.Text = "Avi" : f.txtFamilyName.Text = "Levi" : f.chkOneFather.Checked = True
        Save(f)
        Dim id As Integer = CInt(TestDb.Scalar("SELECT max(famid) FROM tbl_fam"))
        f = EditFamily(id)
        TestDb.Invoke(f, "BtnSpecialOptions_Click", f, EventArgs.Empty)
        ' Ticking a second marriage on a one-parent family adds no empty mother or children: the
        ' family still has one row, its father in slot 21.
        f.ChkSecoundMerried.Checked = True
        Save(f)
        Assert.AreEqual(1L, TestDb.Scalar("SELECT count(*) FROM tbl_child_fam WHERE famid=" & id))
        Assert.AreEqual("Avi", UserOf(id, 21, "UserBName"))
    End Sub

    <Test>
    Public Sub SpecialSettingsOfASingleParentFamilyKeepTheChosenPersonsPictures()
        Dim f As frmFamily = OpenFamily("AddOnlyFamily")
        f.txtFatherName.Text = "Avi" : f.txtFamilyName.Text = "Levi" : f.chkOneFather.Checked = True
        f.ListBox1.Text = "1" : Names(f)(1).Text = "Ron"
        Save(f)
        Dim id As Integer = CInt(TestDb.Scalar("SELECT max(famid) FROM tbl_fam"))
        Dim ron As Integer = CInt(UserOf(id, 1, "userid"))
        ' A picture row is tied to the child before editing. The check after the special-options
        ' save shows that both the picture and the child remain.
        TestDb.Exec("INSERT INTO tbl_pic (picname, famid, userid) VALUES ('ron.jpg', ?, ?)", id, ron)
        m_StrUserId = ron ' as picking Ron in the relatives list leaves it
        f = EditFamily(id)
        TestDb.Invoke(f, "BtnSpecialOptions_Click", f, EventArgs.Empty)
        f.ChkSecoundMerried.Checked = True
        Save(f)
        Assert.AreEqual(1L, TestDb.Scalar("SELECT count(*) FROM tbl_pic WHERE userid=" & ron))
        Assert.AreEqual("Ron", UserOf(id, 1, "UserBName"))
    End Sub

    <Test>
    Public Sub ShowOrderListsOfferEveryFamilyOfEachParent()
        ' Each show-order list offers positions 1 up to its Max value, so a Max of 3 gives three
        ' items in each list whatever the current Num.
        GarosFamOrderMax = 3 : GarosFamOrderNum = 2
        GrosaFamOrderMax = 3 : GrosaFamOrderNum = 1
        Dim f As frmFamily = EditFamily(AddFamily("Avi", "Dina", "Levi"))
        Assert.AreEqual(3, f.CmbGarosFamilyShowOrder.Items.Count)
        Assert.AreEqual(3, f.CmbGrosaFamilyShowOrder.Items.Count)
        f.Close()
    End Sub

    <Test>
    Public Sub WeddingDateConvertsToHebrewAndBack()
        Dim f As frmFamily = OpenFamily("AddOnlyFamily")
        f.txtWedDate.Text = "01/01/2000"
        ' Converts the Gregorian wedding date to a Hebrew one, checking only that some text
        ' appears. Clearing the Gregorian box and converting back must rebuild the same day,
        ' 01/01/2000.
        TestDb.Invoke(f, "BtnConvertGtoH_Click_1", f, EventArgs.Empty)
        Dim heb As String = f.txtHebWedDate.Text
        Assert.AreNotEqual("", heb)
        f.txtWedDate.Text = ""
        TestDb.Invoke(f, "BtnConvertHtoG_Click_1", f, EventArgs.Empty)
        Assert.AreEqual("01/01/2000", f.txtWedDate.Text)
        f.Close()
    End Sub

    <Test>
    Public Sub ErrorPanelTimerStopsItselfAfterTenTicks()
        Dim f As frmFamily = OpenFamily("AddOnlyFamily")
        ' The timer is started by hand and its handler is called ten times; after the tenth tick
        ' the timer must have switched itself off.
        f.Timer1.Enabled = True
        For i As Integer = 1 To 10
            TestDb.Invoke(f, "Timer1_Tick", f, EventArgs.Empty)
        Next
        Assert.IsFalse(f.Timer1.Enabled)
        f.Close()
    End Sub

    <Test>
    Public Sub EnglishLinkQuestionNamesTheParentOfASecondFamily()
        aLang = "Eng"
        Dim id As Integer = AddFamily("Avi", "Dina", "Levi")
        loadedFamId = id : S_StrFamId = id
        ' Slot 23 with the male button makes the question name the person as the father of a
        ' second family, so the English label reads To Father followed by his name.
        FamUserNumEdit = 23 : FamUserNameEdit = "Avi"
        Dim f As frmFamily = OpenFamily("LinkFamily")
        f.RBtnMale.PerformClick()
        TestDb.Invoke(f, "SaveLinkedFam")
        Assert.AreEqual("To Father Avi", f.lbl2userUp.Text)
        f.Close()
    End Sub

    <Test>
    Public Sub MergeChoiceIsRecordedForTheRightName()
        Dim id As Integer = AddFamily("Avi", "Dina", "Levi")
        ' The stored father gets old and middle names that differ from those in the u_Str globals,
        ' so the two records conflict on both fields.
        FamUserIdEdit = CInt(TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & id & " AND cnumber=21"))
        TestDb.Scalar("UPDATE tbl_user SET userOName='Old2', userMName='Mid2' WHERE userid=" & FamUserIdEdit)
        u_StrFName = "Avi" : u_StrOName = "Old1" : u_StrMName = "Mid1" : u_StrBurnD = #1/1/1990#
        Dim f As frmFamily = OpenFamily("LinkFamily")
        ' CompareTwoUsers finds the fields that differ, and showConflict shows the first one. The
        ' first button carries the globals' value and the second the stored value. A click records
        ' the value from that side for the field shown and moves on to the next conflict, here the
        ' middle name.
        TestDb.Invoke(f, "CompareTwoUsers")
        TestDb.Invoke(f, "showConflict")
        Assert.AreEqual("Old1", f.RBtn1user.Text)
        f.RBtn1user.PerformClick()
        Assert.AreEqual("Old1", u_StrOName)
        Assert.AreEqual("Mid1", f.RBtn1user.Text)
        f.RBtn2user.PerformClick()
        Assert.AreEqual("Mid2", u_StrMName)
        f.Close()
    End Sub
    <Test>
    Public Sub LinkAChildToAnExistingFamilyMergesTheTwoRecords()
        Dim a As Integer = AddFamily("Avi", "Dina", "Levi", "Ron")
        Dim b As Integer = AddFamily("Ron", "Yael", "Levi")
        ' Family b's own father record, which the merge must delete.
        Dim other As Long = CLng(TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & b & " AND cnumber=21"))
        PointAtChild(a, 1)
        Dim ron As Integer = FamUserIdEdit
        ' Gives the child a middle name and an info field that b's father lacks, so the merge has
        ' conflicts to settle.
        TestDb.Scalar("UPDATE tbl_user SET userMName='Mid', userInfo3='x' WHERE userid=" & ron)
        Dim f As frmFamily = OpenFamily("AddFamily")
        ' After opening in AddFamily mode, the mode becomes LinkFamily with family b chosen and
        ' child number 0, which ChooseChild treats as linking the person as b's father.
        S_StrFamId = b : FormFocusFamily = "LinkFamily" : m_StrChildNum = 0
        f.ChooseChild()
        Assert.AreEqual("לאבא Ron", f.lbl2userUp.Text)
        ' Answering no goes on to the conflicts. The first offers an empty value on the first
        ' side, and choosing the second side moves to one whose second side shows x.
        TestDb.Invoke(f, "BtnRemoveLinkedFamNO_Click1", f, EventArgs.Empty)
        Assert.AreEqual("", f.RBtn1user.Text)
        f.RBtn2user.PerformClick()
        Assert.AreEqual("x", f.RBtn2user.Text)
        ' NextOrSaveConflict saves the merge. b's father slot now holds the child's userid, a's
        ' slot 1 links to b, b's former father record is deleted, and the chosen middle name is
        ' kept.
        TestDb.Invoke(f, "NextOrSaveConflict")
        Assert.AreEqual(CLng(ron), TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & b & " AND cnumber=21"))
        Assert.AreEqual(CLng(b), TestDb.Scalar("SELECT loadcfamid FROM tbl_child_fam WHERE famid=" & a & " AND cnumber=1"))
        Assert.AreEqual(0L, TestDb.Scalar("SELECT count(*) FROM tbl_user WHERE userid=" & other))
        Assert.AreEqual("Mid", UserOf(b, 21, "userMName"))
        f.Close()
    End Sub

    <Test>
    Public Sub LinkAFatherToHisParentsFamilyThroughTheCheckedChild()
        Dim b As Integer = AddFamily("Moshe", "Rut", "Levi", "Avi")
        Dim a As Integer = AddFamily("Avi", "Dina", "Levi")
        Dim child As Long = CLng(TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & b & " AND cnumber=1"))
        ' The subject is a's father in slot 21, who is to be linked into family b as one of its
        ' children.
        loadedFamId = a : FamUserNumEdit = 21 : FamUserMinEdit = 1 : FamUserNameEdit = "Avi"
        FamUserIdEdit = CInt(TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & a & " AND cnumber=21"))
        Dim f As frmFamily = OpenFamily("AddFamily")
        S_StrFamId = b : FormFocusFamily = "LinkFamily" : m_StrChildNum = 1
        f.ChooseChild()
        ' Ticking child 1 of b says which child the father is, and the question label changes to
        ' name him as a child.
        CType(TestDb.Field(f, "arrChk1"), CheckBox())(1).Checked = True
        Assert.AreEqual("לילד Avi", f.lbl2userUp.Text)
        ' The first user's name and sex globals are set before saving, as the merge reads them.
        u_StrFName = "Avi" : u_StrMin = 1
        ' After the save, a's father slot holds b's child record, a's former father record is
        ' deleted, and b's slot 1 links back to a.
        TestDb.Invoke(f, "NextOrSaveConflict")
        Assert.AreEqual(child, TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & a & " AND cnumber=21"))
        Assert.AreEqual(0L, TestDb.Scalar("SELECT count(*) FROM tbl_user WHERE userid=" & FamUserIdEdit))
        Assert.AreEqual(CLng(a), TestDb.Scalar("SELECT loadcfamid FROM tbl_child_fam WHERE famid=" & b & " AND cnumber=1"))
        f.Close()
    End Sub

    <Test>
    Public Sub SpecialSettingsSwapTheShowOrderOfTheMothersFamilies()
        Dim p As Integer = AddFamily("Moshe", "Rut", "Cohen", "Dina")
        Dim x As Integer = AddFamily("Avi", "Dina", "Levi")
        Dim y As Integer = AddFamily("Beni", "Dina", "Katz")
        Dim dina As Object = TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & p & " AND cnumber=1")
        ' Puts the same person as mother in families x and y, with x shown first (var1 1) and y
        ' second (var1 2).
        TestDb.Scalar("UPDATE tbl_child_fam SET userid=" & dina & ", var1=CASE famid WHEN " & x & " THEN '1' ELSE '2' END WHERE cnumber=22 AND famid IN (" & x & "," & y & ")")
        g_StrFamIdsIma(1) = x : g_StrFamIdsIma(2) = y
        GrosaFamOrderMax = 2 : GrosaFamOrderNum = 1 : GarosFamOrderMax = 0 : GarosFamOrderNum = 0
        Dim f As frmFamily = EditFamily(x)
        TestDb.Invoke(f, "BtnSpecialOptions_Click", f, EventArgs.Empty)
        ' Choosing position 2 for x swaps the two families: x's var1 becomes 2 and y's becomes 1.
        f.CmbGrosaFamilyShowOrder.Text = "2"
        Save(f)
        Assert.AreEqual("2", TestDb.Scalar("SELECT var1 FROM tbl_child_fam WHERE cnumber=22 AND famid=" & x))
        Assert.AreEqual("1", TestDb.Scalar("SELECT var1 FROM tbl_child_fam WHERE cnumber=22 AND famid=" & y))
    End Sub

    <Test>
    Public Sub EditFamilyInfoShowsTheMothersOrderInHerOwnList()
        Dim x As Integer = AddFamily("Avi", "Dina", "Levi")
        Dim y As Integer = AddFamily("Beni", "Dina", "Katz")
        ' The globals are set as the top form would hold them for a mother with two families, x
        ' and y, while family y is loaded.
        g_StrFamIdMaxAba = 0 : g_StrFamIdMaxIma = 2 : g_StrFamIdsIma(1) = x : g_StrFamIdsIma(2) = y
        GarosFamOrderNum = 0 : GrosaFamOrderNum = 0 : loadedFamId = y
        Dim shown As String = "", hers As Boolean, his As Boolean
        ' The callback runs once the top form's button has shown frmFamily. It reads the mother's
        ' list and both lists' enabled state, then closes the form.
        TestDb.WhenShown(Of frmFamily)(Sub(f)
                                           TestDb.Invoke(f, "BtnSpecialOptions_Click", f, EventArgs.Empty)
                                           ' Ticking the father's box and then unticking it must
                                           ' leave his list disabled, while the ticked mother's
                                           ' box keeps her list enabled.
                                           f.chkMother.Checked = True : f.chkFather.Checked = True : f.chkFather.Checked = False
                                           shown = f.CmbGrosaFamilyShowOrder.Text
                                           hers = f.CmbGrosaFamilyShowOrder.Enabled : his = f.CmbGarosFamilyShowOrder.Enabled
                                           f.Close()
                                       End Sub)
        Dim top As frmTop = Global.FamilyBookPro.My.MyProject.Forms.frmTop
        TestDb.Invoke(top, "BtnEditFamInfo_Click_1", top.BtnEditFamInfo, EventArgs.Empty)
        ' Family y is second in her list, so the list shows 2.
        Assert.AreEqual("2", shown)
        Assert.IsTrue(hers, "the mother's box opens her list")
        Assert.IsFalse(his, "the father's list closes with his box")
    End Sub

    <Test>
    Public Sub SpecialSettingsSwapBothParentsOrdersWhenNeitherHasAParentsFamily()
        Dim x As Integer = AddFamily("Avi", "Dina", "Levi")
        Dim y As Integer = AddFamily("Beni", "Dina", "Katz")
        Dim z As Integer = AddFamily("Avi", "Gila", "Levi")
        ' One Avi (families x, z) and one Dina (x, y), x first for both, as frmFirst's GarosFamOrderCheckNum numbers them.
        For Each p As Integer() In {New Integer() {21, z}, New Integer() {22, y}}
            ' For each parent slot, the other family's row gets x's person in that slot, numbered
            ' so that x is 1 and the other family 2.
            TestDb.Scalar("UPDATE tbl_child_fam SET userid=(SELECT userid FROM tbl_child_fam WHERE famid=" & x & " AND cnumber=" & p(0) & "), var1=CASE famid WHEN " & x & " THEN '1' ELSE '2' END WHERE cnumber=" & p(0) & " AND famid IN (" & x & "," & p(1) & ")")
        Next
        ' Before the swap, x, shown first for both parents, holds z as abaGaros and y as imaGrosa.
        TestDb.Scalar("UPDATE tbl_fam SET abaGaros=" & z & ", imaGrosa=" & y & ", str1='9' WHERE famid=" & x)
        g_StrFamIdsAba(1) = x : g_StrFamIdsAba(2) = z : g_StrFamIdsIma(1) = x : g_StrFamIdsIma(2) = y
        GarosFamOrderMax = 2 : GarosFamOrderNum = 1 : GrosaFamOrderMax = 2 : GrosaFamOrderNum = 1
        Dim f As frmFamily = EditFamily(x)
        TestDb.Invoke(f, "BtnSpecialOptions_Click", f, EventArgs.Empty)
        f.CmbGrosaFamilyShowOrder.Text = "2"
        ' A new order for the mother alone is enough to make the save button appear.
        Assert.IsTrue(f.BtnSaveOrEdit.Visible, "a new order of the mother offers Update")
        f.CmbGarosFamilyShowOrder.Text = "2"
        Save(f)
        ' Both of x's parents move to position 2, and the pointers follow the order: x is cleared
        ' to 0 0, z now holds x as abaGaros, and y holds x as imaGrosa.
        Assert.AreEqual("2", TestDb.Scalar("SELECT var1 FROM tbl_child_fam WHERE cnumber=21 AND famid=" & x))
        Assert.AreEqual("2", TestDb.Scalar("SELECT var1 FROM tbl_child_fam WHERE cnumber=22 AND famid=" & x))
        Assert.AreEqual("0 0", TestDb.Scalar("SELECT abaGaros || ' ' || imaGrosa FROM tbl_fam WHERE famid=" & x))
        Assert.AreEqual(x & " 0", TestDb.Scalar("SELECT abaGaros || ' ' || imaGrosa FROM tbl_fam WHERE famid=" & z))
        Assert.AreEqual("0 " & x, TestDb.Scalar("SELECT abaGaros || ' ' || imaGrosa FROM tbl_fam WHERE famid=" & y))
    End Sub

    <Test>
    Public Sub ANewFamilyWithADivorceYearStoresItsYearsMarried()
        ' Two families are saved in turn, one with divorce year 2005 and one with none. The year
        ' is appended to the family name so each row can be found afterwards.
        For Each divorce As String In {"2005", ""}
            Dim f As frmFamily = OpenFamily("AddOnlyFamily")
            f.txtFatherName.Text = "Beni" : f.txtMotherName.Text = "Dina" : f.txtFamilyName.Text = "Katz" & divorce
            f.txtWedDate.Text = "05/05/1995"
            TestDb.Invoke(f, "BtnMoreSettings_Click_2", f, EventArgs.Empty)
            f.ChkSecoundMerried.Checked = True : f.rbtDivorse.Checked = True : f.txtDivorseDate.Text = divorce
            Save(f)
        Next
        ' Married in 1995 and divorced in 2005 gives 2005 - 1995 = 10 years. No divorce year gives
        ' 0, even though the family saved just before had one.
        Assert.AreEqual("10", TestDb.Scalar("SELECT var2 FROM tbl_fam WHERE FamilyName='Katz2005'"))
        Assert.AreEqual("0", TestDb.Scalar("SELECT var2 FROM tbl_fam WHERE FamilyName='Katz'"), "none from the family added before")
    End Sub

    <Test>
    Public Sub NameBoxesTakeLettersOnlySetTheJoiningWordAndMoveOnWithEnter()
        Dim f As frmFamily = OpenFamily("AddOnlyFamily")
        ' A digit typed into the family-name box is swallowed, because the handler sets KeyChar to
        ' the null char. A letter typed into the father's box selects the joining-word button
        ' RBtnAnd.
        Dim digit As New KeyPressEventArgs("7"c)
        TestDb.Invoke(f.txtFamilyName, "OnKeyPress", digit)
        Assert.AreEqual(ChrW(0), digit.KeyChar)
        TestDb.Invoke(f.txtFatherName, "OnKeyPress", New KeyPressEventArgs("a"c))
        Assert.IsTrue(f.RBtnAnd.Checked)
        f.txtMotherName.Text = "123"
        ' A name made only of digits is cleared when the box validates.
        TestDb.Invoke(f.txtMotherName, "OnValidating", New System.ComponentModel.CancelEventArgs())
        Assert.AreEqual("", f.txtMotherName.Text)
        ' Enter in the mother's box moves the focus on to the family-name box.
        TestDb.Invoke(f.txtMotherName, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.AreSame(f.txtFamilyName, f.ActiveControl)
        f.Close()
    End Sub

    <Test>
    Public Sub AddParentsFamilyToAFatherThroughTheCheckedChild()
        Dim a As Integer = AddFamily("Avi", "Dina", "Levi")
        loadedFamId = a : FamUserNumEdit = 21 : FamUserMinEdit = 1 : FamUserNameEdit = "Avi"
        FamUserDateEdit = "11/11/1111" : FamUserDateEditLong = "0" : m_StrFamName = "Levi"
        FamUserIdEdit = CInt(TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & a & " AND cnumber=21"))
        Dim f As frmFamily = OpenFamily("AddFamily")
        ' Adding a parents' family to a's father with two children, none marked as him, stops the
        ' first save: no family is written and the count stays 1.
        f.txtFatherName.Text = "Moshe" : f.txtMotherName.Text = "Rut"
        f.ListBox1.Text = "2"
        Names(f)(2).Text = "Gil"
        TestDb.Invoke(f, "BtnSaveOrEdit_Click", f, EventArgs.Empty)
        Assert.AreEqual(1L, TestDb.Scalar("SELECT count(*) FROM tbl_fam"))
        ' With child 1 ticked as the father, the save writes family p with his userid in slot 1
        ' and the typed second child in slot 2, and links a's father slot to p.
        CType(TestDb.Field(f, "arrChk1"), CheckBox())(1).Checked = True
        Save(f)
        Dim p As Integer = CInt(TestDb.Scalar("SELECT max(famid) FROM tbl_fam"))
        Assert.AreEqual(TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & a & " AND cnumber=21"), TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & p & " AND cnumber=1"))
        Assert.AreEqual("Gil", UserOf(p, 2, "UserBName"))
        Assert.AreEqual(CLng(p), TestDb.Scalar("SELECT loadcfamid FROM tbl_child_fam WHERE famid=" & a & " AND cnumber=21"))
        f.Close()
    End Sub

    <Test>
    Public Sub AddParentsFamilyToAFatherKeepsHisBirthDate()
        Dim f As frmFamily = OpenFamily("AddOnlyFamily")
        f.txtFatherName.Text = "Avi" : f.txtMotherName.Text = "Dina" : f.txtFamilyName.Text = "Levi"
        f.txtFatherDate.Text = "05/05/1970"
        Save(f)
        Dim a As Integer = CInt(TestDb.Scalar("SELECT max(famid) FROM tbl_fam"))
        ' His Add Family button, as frmtopa.vb sets it from the family's card.
        m_StrFamId = a : GetFamilyUsersId() : getFamilyUsersDetails()
        ' His real userid and date come from the loaded family, so the later check shows the save
        ' kept his 1970 birth year.
        loadedFamId = a : FamUserNumEdit = 21 : FamUserMinEdit = 1 : FamUserIdEdit = m_StrUsersId(21) : FamUserNameEdit = "Avi"
        FamUserDateEdit = m_StrUsersDate(21) : FamUserDateEditLong = m_StrUsersDateLong(21) : m_StrFamName = "Levi"
        f = OpenFamily("AddFamily")
        f.txtFatherName.Text = "Moshe" : f.txtMotherName.Text = "Rut"
        f.ListBox1.Text = "2"
        TestDb.Invoke(f, "BtnSaveOrEdit_Click", f, EventArgs.Empty)
        CType(TestDb.Field(f, "arrChk1"), CheckBox())(1).Checked = True
        Save(f)
        Assert.AreEqual(1970, CDate(UserOf(a, 21, "userDate")).Year)
    End Sub

    ''' <summary>Opens frmFamily for a second family of family a's father, as his slot-23 add button does.</summary>
    Private Shared Function OpenSecondFamilyOfFather(ByVal a As Integer) As frmFamily
        ' Slot 23 is the father's second-family button, and FamUserIdEdit is his userid from slot
        ' 21 of family a.
        m_StrFamId = a : GetFamilyUsersId()
        loadedFamId = a : FamUserNumEdit = 23 : FamUserMinEdit = 1 : FamUserNameEdit = "Avi" : FamUserIdEdit = m_StrUsersId(21)
        FamUserDateEdit = "11/11/1111" : FamUserDateEditLong = "0" : m_StrFamName = "Levi"
        Return OpenFamily("AddFamily")
    End Function

    <Test>
    Public Sub AddSecondFamilyToAFather()
        Dim a As Integer = AddFamily("Avi", "Dina", "Levi")
        Dim f As frmFamily = OpenSecondFamilyOfFather(a)
        ' The form opens with his name in the father's box. The save makes a new family b whose
        ' father slot reuses his userid and whose mother is the name typed.
        Dim avi As Integer = FamUserIdEdit
        Assert.AreEqual("Avi", f.txtFatherName.Text)
        f.txtMotherName.Text = "Gila"
        Save(f)
        Dim b As Integer = CInt(TestDb.Scalar("SELECT max(famid) FROM tbl_fam"))
        Assert.AreNotEqual(a, b)
        Assert.AreEqual(CLng(avi), TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & b & " AND cnumber=21"))
        Assert.AreEqual("Gila", UserOf(b, 22, "UserBName"))
    End Sub

    ''' <summary>Clicks the family's row in Frmlist, through its grid handler, once frmFamily's list shows.</summary>
    Private Shared Sub PickFamilyWhenListShows(ByVal famid As Integer)
        TestDb.WhenShown(Of Frmlist)(Sub(l)
                                         ' Finds the row whose first cell holds famid and calls
                                         ' the cell-click handler on column 1 of that row, then
                                         ' closes the list if the click left it open.
                                         For Each r As DataGridViewRow In l.dtg.Rows
                                             If CInt(r.Cells(0).Value) = famid Then TestDb.Invoke(l, "dtg_CellClick1", l.dtg, New DataGridViewCellEventArgs(1, r.Index)) : Exit For
                                         Next
                                         If Not l.IsDisposed Then l.Close()
                                     End Sub)
    End Sub

    <Test>
    Public Sub LinkThroughTheFamilyListMergesTheRecordsAndSaves()
        Dim a As Integer = AddFamily("Avi", "Dina", "Levi", "Ron")
        Dim b As Integer = AddFamily("Ron", "Yael", "Levi")
        PointAtChild(a, 1)
        Dim ron As Integer = FamUserIdEdit
        WReso = Screen.PrimaryScreen.Bounds.Right : HReso = Screen.PrimaryScreen.Bounds.Bottom * 95 / 100
        FormFocusFamily = "AddFamily"
        ' Uses the project's default frmFamily instance, shown in AddFamily mode with child slot 1
        ' as the subject.
        Dim f As frmFamily = Global.FamilyBookPro.My.MyProject.Forms.frmFamily
        f.Show()
        ' The callback is registered before the button is pressed, so the family list the button
        ' opens picks b at once.
        PickFamilyWhenListShows(b)
        TestDb.Invoke(f, "BtnExistFam_Click", f, EventArgs.Empty)
        Assert.AreEqual("לאבא Ron", f.lbl2userUp.Text)
        TestDb.Invoke(f, "BtnRemoveLinkedFamNO_Click1", f, EventArgs.Empty)
        ' Steps through the merge at most 30 times until the form closes or hides. At each step it
        ' takes the first side when a conflict is shown, or presses next when none is. The limit
        ' ends the loop if the form never closes.
        For i As Integer = 1 To 30
            If f.IsDisposed OrElse Not f.Visible Then Exit For
            If f.RBtn1user.Visible Then f.RBtn1user.PerformClick() Else TestDb.Invoke(f, "BtnConflictNext_Click1", f, EventArgs.Empty)
        Next
        Assert.IsTrue(f.IsDisposed OrElse Not f.Visible)
        Assert.AreEqual(CLng(ron), TestDb.Scalar("SELECT userid FROM tbl_child_fam WHERE famid=" & b & " AND cnumber=21"))
        Assert.AreEqual(CLng(b), TestDb.Scalar("SELECT loadcfamid FROM tbl_child_fam WHERE famid=" & a & " AND cnumber=1"))
        ' After the link, family b becomes the loaded family.
        Assert.AreEqual(b, loadedFamId)
    End Sub

    <Test>
    Public Sub RemoveTheLinkOfTheFathersSecondFamilyGivesEachFamilyItsOwnFather()
        Dim a As Integer = AddFamily("Avi", "Dina", "Levi")
        Dim f As frmFamily = OpenSecondFamilyOfFather(a)
        f.txtMotherName.Text = "Gila"
        Save(f)
        Dim b As Integer = CInt(TestDb.Scalar("SELECT max(famid) FROM tbl_fam"))
        ' Family a's card, then its slot-23 "Remove Link" button as frmtopa.vb:31-60 sets it.
        loadedFamId = a : m_StrFamId = a : loadFamilyInfo() : GetFamilyUsersId()
        m_StrFamId = m_StrUsersLoadFamId(23) : loadFamilyInfo()
        FamUserIdEdit = m_StrUsersId(23) : FamUserNumEdit = 23 : FamUserMinEdit = m_StrUsersMin(23)
        f = OpenFamily("DelLinkFamily")
        TestDb.Invoke(f, "BtnRemoveLinkedFamYes_Click_2", f, EventArgs.Empty)
        ' After removal, a's abaGaros is -1 and no links remain. Families a and b each have their
        ' own father record with a different userid, and a's father keeps his name.
        Assert.AreEqual("-1", TestDb.Scalar("SELECT abaGaros FROM tbl_fam WHERE famid=" & a).ToString())
        Assert.AreEqual(0L, TestDb.Scalar("SELECT count(*) FROM tbl_child_fam WHERE loadcfamid <> 0"))
        Assert.AreEqual("Avi", UserOf(a, 21, "UserBName"))
        Assert.AreNotEqual(UserOf(a, 21, "userid"), UserOf(b, 21, "userid"))
    End Sub
End Class
