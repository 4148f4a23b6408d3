Imports System.Globalization
Imports System.Threading
Imports FamilyBookPro

''' <summary>
''' The person details form as the family card opens it (view: BtnShowInf#, edit: BtnAddInf#),
''' on the Cohen families of MainWindowTests: David (1) and Sarah (2) with their son Moshe (3), who
''' is the father of family 2 (wedding 15/08/2000).
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class FrmUserInfTests

    ''' <summary>
    ''' Each test sets this field through OpenCard. OnPerson uses it to find the card's buttons, and
    ''' the teardown disposes it.
    ''' </summary>
    Private top As frmTop

    ''' <summary>Opens the main window under the given culture and logs in with family 1.</summary>
    Private Sub OpenCard(Optional ByVal culture As String = "he-IL")
        ' The culture is set before the main window opens because the form parses and formats date
        ' text under the current culture. The US-dates test depends on this and restores he-IL
        ' itself.
        Thread.CurrentThread.CurrentCulture = New CultureInfo(culture)
        top = MainWindowTests.OpenMain()
        CurrentEngDate = Date.Today ' as frmFirst's Loader sets it
        ' These module values choose the starting family and the display size. They must be set
        ' before the login handler below runs, because it reads them.
        StartFamId = 1 : StartFamName = "Cohen" : SetSize = "Full"
        ' The login handler is called directly with the main window as sender. It loads family 1
        ' onto the card and creates the person buttons that the tests look up by name.
        Invoke(top, "BtnPassword_Click_4", top, EventArgs.Empty)
        ' No Hebrew dates yet, as frmFamily's save leaves a new person.
        Exec("UPDATE tbl_user SET userBurndateHeb = '', userEdateHeb = ''")
    End Sub

    ''' <summary>Clicks a person button of the card; while the details form shows (modal) runs act
    ''' on it, then closes it as its Home button does unless act did.</summary>
    Private Sub OnPerson(ByVal button As String, ByVal act As Action(Of FrmUserInf))
        ' An exception thrown inside act would be raised in the timer callback, not in the test.
        ' It is stored here and rethrown at the end, after the modal form has closed.
        Dim failure As Exception = Nothing
        ' The form is modal, so the click below does not return until the form closes. The
        ' callback is therefore the only place where the test can drive the open form.
        Dim t As Windows.Forms.Timer = WhenShown(Of FrmUserInf)(Sub(f)
                                                                    Try
                                                                        act(f)
                                                                    Catch ex As Exception
                                                                        failure = ex
                                                                    End Try
                                                                    ' The form is closed even after a failed assertion;
                                                                    ' otherwise the modal click would never return. The
                                                                    ' IsDisposed check skips the close when act already
                                                                    ' closed the form, as the Home test does.
                                                                    If Not f.IsDisposed Then Invoke(f, "CloseUserInf")
                                                                End Sub)
        Try
            ' View and edit buttons go to two different handlers. Any name that does not start
            ' with BtnShowInf is treated as an edit button.
            Dim handler As String = If(button.StartsWith("BtnShowInf"), "HandleDynamicButtonInfClick", "HandleDynamicButtonAddInfClick")
            ' Find searches nested controls, and (0) throws when the card has no button with that
            ' name.
            Invoke(top, handler, top.Controls.Find(button, True)(0), EventArgs.Empty)
        Finally
            ' The timer is disposed in Finally so it stops even when the click throws.
            t.Dispose()
        End Try
        ' Rethrowing here makes the assertion from act the reason the test fails.
        If failure IsNot Nothing Then Throw failure
    End Sub

    Private Shared Sub Save(ByVal f As FrmUserInf)
        ' The click handler is called only after checking that Save is visible. The form shows
        ' Save only after a field has changed.
        Assert.IsTrue(f.BtnSaveOrEdit.Visible, "Save offered after a change")
        Invoke(f, "BtnSaveOrEdit_Click", f, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The column name is concatenated into the SQL, so callers pass only fixed column names. The
    ''' raw value is returned, and callers compare it as text or convert it with CDate.
    ''' </summary>
    Private Shared Function User(ByVal id As Integer, ByVal column As String) As Object
        Return TestDb.Scalar("SELECT " & column & " FROM tbl_user WHERE userid = " & id)
    End Function

    <Test>
    Public Sub ViewShowsEachPersonsOwnDetailsReadOnly()
        OpenCard()
        ' The details are written straight to the database. The str1, str2 and str3 columns come
        ' back in the address, phone and email labels.
        Exec("UPDATE tbl_user SET userMName = 'Ben', useraba = 'Avraham', userBurndateHeb = 'ה'' באדר תש""י', str1 = 'Haifa', str2 = '04-1234567', str3 = 'd@c.il', userInfo1 = 'one', userInfo2 = 'two', userInfo3 = 'three' WHERE userid = 1")
        OnPerson("BtnShowInf21", Sub(f)
                                     Assert.AreEqual({"David", "Ben", "Cohen", "Avraham", "05/03/1950", "ה' באדר תש""י", "Haifa", "04-1234567", "d@c.il"},
                                                     {f.lblFName.Text, f.lblMName.Text, f.LblFamilyName.Text, f.LblFatherName.Text, f.lblDate.Text, f.lblDateHeb.Text, f.lblAddress.Text, f.lblPhone.Text, f.lblEmail.Text})
                                     ' The three info columns are joined with one blank line
                                     ' between each.
                                     Assert.AreEqual("one" & vbCrLf & vbCrLf & "two" & vbCrLf & vbCrLf & "three", f.lblInfo.Text)
                                     Assert.IsTrue(f.RBtnBen.Checked)
                                     ' Age depends on today's year, so the expected text is
                                     ' computed the same way and stays valid in any year.
                                     Assert.AreEqual((Date.Today.Year - 1950) & " Years Old", f.lblAge.Text)
                                     Assert.AreEqual("Information of David Cohen", f.Text)
                                     ' Editing a label in view mode must not offer Save. The check
                                     ' after both views confirms the stored phone is unchanged.
                                     f.lblPhone.Text = "0"
                                     Assert.IsFalse(f.BtnSaveOrEdit.Visible)
                                     Assert.AreEqual("View Only in Relative Info", f.lblMessage.Text)
                                 End Sub)
        OnPerson("BtnShowInf22", Sub(f)
                                     Assert.AreEqual("Sarah", f.lblFName.Text)
                                     Assert.AreEqual("20/07/1952", f.lblDate.Text)
                                     Assert.IsTrue(f.RBtnBat.Checked)
                                 End Sub)
        Assert.AreEqual("04-1234567", User(1, "str2"))
    End Sub

    <Test>
    Public Sub EditSavesEachPersonsOwnDetails()
        OpenCard()
        ' BtnAddInf1 opens userid 3 and BtnAddInf21 opens userid 1, as the database checks after
        ' both edits show.
        OnPerson("BtnAddInf1", Sub(f)
                                   Assert.AreEqual("Moshe", f.lblFName.Text)
                                   Assert.IsFalse(f.BtnSaveOrEdit.Visible)
                                   ' Save is hidden until a field changes and hidden again after
                                   ' saving.
                                   f.lblInfo2.Text = "second note"
                                   Assert.IsTrue(f.BtnSaveOrEdit.Visible)
                                   f.lblPhone.Text = "050"
                                   f.LblOldFamilyName.Text = "Katz"
                                   Save(f)
                                   Assert.IsFalse(f.BtnSaveOrEdit.Visible)
                               End Sub)
        OnPerson("BtnAddInf21", Sub(f)
                                    Assert.AreEqual("David", f.lblFName.Text)
                                    f.RBtnBat.Checked = True
                                    f.lblEmail.Text = "d@c.il"
                                    Save(f)
                                End Sub)
        ' Each info box is stored in its own column. An email left blank is stored as an empty
        ' string.
        Assert.AreEqual({"second note", "050", "Katz", "", "1"}, {User(3, "userInfo2"), User(3, "str2"), User(3, "userOFam"), User(3, "str3"), User(3, "benbat").ToString})
        ' Checking RBtnBat stores benbat as "0", while the unchanged person keeps "1". The phone
        ' that was never entered is saved empty.
        Assert.AreEqual({"d@c.il", "", "0"}, {User(1, "str3"), User(1, "str2"), User(1, "benbat").ToString})
    End Sub

    <Test>
    Public Sub DateValidationMarksWrongAndPartialDatesAndSaveKeepsTheirPrecision()
        OpenCard()
        OnPerson("BtnAddInf1", Sub(f)
                                   ' A day of 45 and a month of 13 cannot parse. The box turns
                                   ' yellow, the conversion is disabled and an error message
                                   ' shows.
                                   f.lblDate.Text = "45/13/1975"
                                   Invoke(f, "lblDate_Validating", f.lblDate, New ComponentModel.CancelEventArgs)
                                   Assert.AreEqual(Color.Yellow, f.lblDate.BackColor)
                                   Assert.IsFalse(f.BtnConvertGtoH.Enabled)
                                   StringAssert.StartsWith("Wrong Date Syntex", f.lblMessage.Text)
                                   ' Zeros mark unknown parts, so a year-only date is accepted and
                                   ' the box turns white again.
                                   f.lblDate.Text = "00/00/1975"
                                   Invoke(f, "lblDate_Validating", f.lblDate, New ComponentModel.CancelEventArgs)
                                   Assert.AreEqual(Color.White, f.lblDate.BackColor)
                                   f.lblBrit.Text = "00/02/1975"
                                   Invoke(f, "lblBrit_Validating", f.lblBrit, New ComponentModel.CancelEventArgs)
                                   f.lblBar.Text = "10/01/1988"
                                   Invoke(f, "lblBar_Validating", f.lblBar, New ComponentModel.CancelEventArgs)
                                   Save(f)
                               End Sub)
        ' var3 keeps one size digit per date box. A year only gives 4 and month with year gives 6,
        ' the codes loadFamilyInfo also reads; the last digit is the one for the full date.
        Assert.AreEqual("468", User(3, "var3"))
        ' A partial date is still stored as a full date. The zeros shown again on the last view
        ' come from var3, not from the stored date.
        Assert.AreEqual(#2/11/1975#, CDate(User(3, "userBritD")))
        Assert.AreEqual(#1/10/1988#, CDate(User(3, "userbarD")))
        OnPerson("BtnShowInf1", Sub(f) Assert.AreEqual({"00/00/1975", "00/02/1975"}, {f.lblDate.Text, f.lblBrit.Text}))
    End Sub

    <Test>
    Public Sub ConvertButtonsFillTheOtherSideForBirthAndEnd()
        OpenCard()
        OnPerson("BtnAddInf1", Sub(f)
                                   ' The end dates are on a separate panel opened by BtnEndInfo. A
                                   ' convert button is enabled only when its source box is filled
                                   ' and the other side is empty.
                                   f.BtnEndInfo.PerformClick()
                                   Assert.IsTrue(f.TPnlEnd.Visible, "end panel")
                                   Assert.IsFalse(f.BtnConvertEndGtoH.Enabled, "nothing to convert")
                                   f.lblEndDate.Text = "05/03/2010"
                                   Invoke(f, "lblEndDate_Validating", f.lblEndDate, New ComponentModel.CancelEventArgs)
                                   f.BtnConvertEndGtoH.PerformClick()
                                   Assert.AreEqual("י""ט באדר תש""ע", f.lblEndDateHeb.Text)
                                   Assert.IsFalse(f.BtnConvertEndHtoG.Enabled, "both end dates filled")
                                   f.lblEndDate.Text = ""
                                   ' Clearing the Gregorian box and raising KeyUp on the Hebrew
                                   ' box makes the form re-check which convert buttons to enable.
                                   Invoke(f, "lblEndDateHeb_KeyUp", f.lblEndDateHeb, New KeyEventArgs(Keys.A))
                                   Assert.IsFalse(f.BtnConvertEndGtoH.Enabled, "no end date to convert")
                                   f.BtnConvertEndHtoG.PerformClick()
                                   Assert.AreEqual("05/03/2010", f.lblEndDate.Text)
                                   Assert.IsTrue(f.BtnConvertGtoH.Enabled, "G to H")
                                   f.BtnConvertGtoH.PerformClick()
                                   StringAssert.EndsWith("תשל""ה", f.lblDateHeb.Text)
                                   f.lblDate.Text = "45/13/1975"
                                   Invoke(f, "lblDate_Validating", f.lblDate, New ComponentModel.CancelEventArgs)
                                   ' The Gregorian birth date was made invalid just before, so
                                   ' converting back from the Hebrew birth date overwrites it with
                                   ' a valid date.
                                   f.BtnConvertHtoG.PerformClick()
                                   Assert.AreEqual("10/01/1975", f.lblDate.Text)
                                   Save(f)
                               End Sub)
        StringAssert.EndsWith("תשל""ה", User(3, "userBurndateHeb"))
        Assert.AreEqual("י""ט באדר תש""ע", User(3, "userEdateHeb"))
    End Sub

    ''' <summary>Moshe dies: he is marked dead, and his own family (2, wed 1998) gets its marriage length.</summary>
    Private Sub MosheDies(ByVal endDate As String)
        ' Family 2's wedding date is set first so that the marriage length stored at death has a
        ' known value.
        Exec("UPDATE tbl_fam SET WedDate = ? WHERE famid = 2", #8/15/1998#)
        OnPerson("BtnAddInf1", Sub(f)
                                   f.BtnEndInfo.PerformClick()
                                   f.ChkDie.Checked = True
                                   f.lblEndDate.Text = endDate
                                   Save(f)
                               End Sub)
        ' var4 "1" marks the person as dead. The end date must be stored the same way under either
        ' culture, which is why the two callers type it in different orders.
        Assert.AreEqual("1", User(3, "var4"))
        Assert.AreEqual(#3/5/2010#, CDate(User(3, "userEdate")))
        Assert.AreEqual("12", TestDb.Scalar("SELECT var2 FROM tbl_fam WHERE famid = 2"))
        ' Only the family in which he is a parent gets a marriage length; his parents' family
        ' keeps "0".
        Assert.AreEqual("0", TestDb.Scalar("SELECT var2 FROM tbl_fam WHERE famid = 1"))
        OnPerson("BtnShowInf1", Sub(f)
                                    Assert.IsTrue(f.ChkDie.Checked)
                                    ' The age at death comes from the birth and end dates.
                                    Assert.AreEqual("Died at 35", f.LblDiedAt.Text)
                                End Sub)
    End Sub

    <Test>
    Public Sub DeathOfAParentStoresTheMarriageLength()
        OpenCard()
        MosheDies("05/03/2010")
    End Sub

    <Test>
    Public Sub DeathOfAParentStoresTheMarriageLengthUnderUSDates()
        Try
            OpenCard("en-US")
            ' Under en-US the same end date is typed month first. The shared assertions prove the
            ' stored date does not depend on the culture.
            MosheDies("03/05/2010")
        Finally
            ' The culture is restored in Finally so a failure does not leave later tests running
            ' under US dates.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("he-IL")
        End Try
    End Sub

    <Test>
    Public Sub DeathWithoutEndDateGivesAParentsFamilyOneYearAndLeavesOthersAlone()
        OpenCard()
        OnPerson("BtnAddInf21", Sub(f)
                                    f.ChkDie.Checked = True
                                    Save(f)
                                End Sub)
        ' A death with no end date gives the parents' family a length of "1".
        Assert.AreEqual("1", TestDb.Scalar("SELECT var2 FROM tbl_fam WHERE famid = 1"))
        ' Removing family 2's child links means the person is no longer a parent there, so his
        ' death leaves its var2 at "0".
        Exec("DELETE FROM tbl_child_fam WHERE famid = 2")
        OnPerson("BtnAddInf1", Sub(f)
                                   f.ChkDie.Checked = True
                                   Save(f)
                               End Sub)
        Assert.AreEqual({"1", "1"}, {User(1, "var4"), User(3, "var4")})
        Assert.AreEqual("0", TestDb.Scalar("SELECT var2 FROM tbl_fam WHERE famid = 2"))
    End Sub

    <Test>
    Public Sub HomeClosesAndReloadsTheCardOnlyAfterASave()
        OpenCard()
        Exec("UPDATE tbl_user SET UserBName = 'Dudu' WHERE userid = 1")
        ' Closing with Home without saving does not reload the card, so the button keeps the old
        ' name even though the database changed.
        OnPerson("BtnAddInf21", Sub(f) Invoke(f, "BtnHome_Click", f, EventArgs.Empty))
        Assert.AreEqual("David", top.Controls.Find("Btn21", True)(0).Text)
        OnPerson("BtnAddInf21", Sub(f)
                                    f.lblFName.Text = "Dudi"
                                    Save(f)
                                    ' After a save, Home disposes the form and reloads the card.
                                    ' The button then shows the saved name and the focus value
                                    ' returns to "None".
                                    Invoke(f, "BtnHome_Click", f, EventArgs.Empty)
                                    Assert.IsTrue(f.IsDisposed)
                                End Sub)
        Assert.AreEqual("None", FormFocusUserInfShow)
        Assert.AreEqual("Dudi", top.Controls.Find("Btn21", True)(0).Text)
    End Sub

    <TearDown>
    Public Sub Close()
        ' top stays Nothing when OpenCard fails before the window opens.
        If top IsNot Nothing Then top.Dispose()
        ' Reading the frmMp3 default instance creates it if needed; disposing it means the next
        ' test does not inherit one.
        Global.FamilyBookPro.My.MyProject.Forms.frmMp3.Dispose()
    End Sub

End Class
