Imports FamilyBookPro

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class MapTests

    ''' <summary>
    ''' Main window opened by a test; TearDown disposes it so no window survives into the next test.
    ''' </summary>
    Private top As frmTop

    <TearDown>
    Public Sub Close()
        ' Disposes the window, and the default frmMp3 instance as well.
        If top IsNot Nothing Then top.Dispose()
        Global.FamilyBookPro.My.MyProject.Forms.frmMp3.Dispose()
    End Sub

    ''' <summary>Logs in, turns the view to Map and adds three families as a user does from the family list.</summary>
    Private Sub MapOfThree()
        ' OpenMain's start family, Cohen, becomes card 1. Family 3 is added, the user logs in, and
        ' then families 2 and 3 are loaded, giving cards 1 to 3 in tlpFam.
        top = MainWindowTests.OpenMain()
        MainWindowTests.AddFamily(3, "Levi", "Yossi", "Dina", #5/5/1990#, 0, 0)
        LogInToView(3)
        For id As Integer = 2 To 3
            ' SetDorDownOrUp is a form field, set by reflection to "add" before each loadFamily
            ' call.
            loadedFamId = id : LoadOrRefresh = "Load" : SetField("SetDorDownOrUp", "add")
            top.loadFamily()
        Next
    End Sub

    ''' <summary>Logs in to the Cohen family as the start family and turns the view (2 Seq, 3 Map).</summary>
    Private Sub LogInToView(ByVal view As Integer)
        ' These globals are set before the password click, and the view is chosen only after the
        ' login.
        StartFamId = 1 : StartFamName = "Cohen" : SetSize = "Full"
        Invoke(top, "BtnPassword_Click_4", top, EventArgs.Empty)
        top.cmbView.SelectedIndex = view
    End Sub

    Private Sub SetField(ByVal name As String, ByVal value As Object)
        ' Public and NonPublic together let one helper set a field of either kind.
        top.GetType().GetField(name, Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(top, value)
    End Sub

    ''' <summary>Each card's slot, family, place, size, zoom, range, colour and hide flag: the fields a reopened map reads back.</summary>
    Private Function Layout(ByVal lines() As String) As String
        Dim cards As New List(Of String)
        For Each line As String In lines
            Dim f As New List(Of String)(line.Split(";"c))
            ' Field 13 is removed before fields 2 to 4. Removing the range first would move the
            ' old field 13 to index 10 and drop the old field 16 instead. A 20-field line keeps 16
            ' fields.
            f.RemoveAt(13) : f.RemoveRange(2, 3)
            cards.Add(String.Join(";", f))
        Next
        Return String.Join(vbLf, cards)
    End Function

    ''' <summary>Opens a map or seq as a user does, typing its path into the Open dialog (or cancelling it for Nothing); returns the folder the dialog started in.</summary>
    Private Function OpenMap(ByVal file As String) As String
        Dim lookIn As String = ""
        ' BtnOpenMap_Click_1 shows the Open dialog modally and blocks. A WinForms timer, which
        ' ticks inside the dialog's message loop, therefore polls every 300 ms for a modal form
        ' other than the main window.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               Dim d As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot top AndAlso f.Modal)
                               If d Is Nothing Then Exit Sub
                               ' Stopped first so that the dialog is handled only once.
                               t.Stop()
                               ' The folder the dialog starts in is read from its DirComboBox
                               ' before anything is typed.
                               lookIn = d.Controls.Cast(Of Control).First(Function(c) c.GetType().Name = "DirComboBox").Text
                               ' Button clicks go through BeginInvoke, so they run from the
                               ' dialog's message loop after the tick handler has returned.
                               If file Is Nothing Then d.BeginInvoke(New MethodInvoker(AddressOf d.CancelButton.PerformClick)) : Exit Sub
                               ' The editable drop-down combo box is the dialog's file name box.
                               d.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                               d.BeginInvoke(New MethodInvoker(AddressOf d.AcceptButton.PerformClick))
                           End Sub
        t.Start()
        Try
            Invoke(top, "BtnOpenMap_Click_1", top, EventArgs.Empty)
        Finally
            ' Stopped in Finally so that a failing open can't leave the timer ticking into later
            ' tests.
            t.Stop()
        End Try
        Return lookIn
    End Function

    Private Function MapFile(ByVal name As String) As String
        ' Builds the path with forward slashes, and it is used that way both in the dialog and
        ' with File.
        Return FBDataMapFolderLocation.Replace("\", "/") & "/" & name & ".map"
    End Function

    <Test>
    Public Sub SavedLayoutOfThreeFamiliesReopensTheSameAndNewClearsIt()
        MapOfThree()
        top.txtMapName.Text = "three"
        Invoke(top, "BtnSaveMap_Click_1", top, EventArgs.Empty)
        Dim saved() As String = File.ReadAllLines(MapFile("three"))
        ' The three cards give three lines of 20 fields each.
        Assert.AreEqual(3, saved.Length)
        Assert.AreEqual(20, saved(0).Split(";"c).Length)
        ' Cancelling the dialog must leave the current map on the panel.
        OpenMap(Nothing)
        Assert.IsTrue(top.PnlSet.Controls.ContainsKey("tlpFam1"))
        OpenMap(MapFile("three"))
        ' The file is deleted and the reopened map saved again, so the new file is written only
        ' from what the open rebuilt; Layout drops the fields that aren't compared.
        File.Delete(MapFile("three"))
        top.txtMapName.Text = "three"
        Invoke(top, "BtnSaveMap_Click_1", top, EventArgs.Empty)
        Assert.AreEqual(Layout(saved), Layout(File.ReadAllLines(MapFile("three"))))
        Assert.IsTrue(top.PnlSet.Controls.ContainsKey("tlpFam1"))
        Invoke(top, "BtnNewMap_Click", top, EventArgs.Empty)
        Assert.IsFalse(top.PnlSet.Controls.ContainsKey("tlpFam1"))
    End Sub
    <Test>
    Public Sub MovedCardReturnsOnUndoAndRedoThenSaveNewAndOpenKeepEveryCardInPlace()
        MapOfThree()
        Dim cards() As TableLayoutPanel = CType(Field(top, "tlpFam"), TableLayoutPanel())
        Invoke(top, "BtnValueMinus_Click", top, EventArgs.Empty)
        Dim x0 As Integer = cards(2).Left
        ' The drag goes from x 20 to x 70 within the card, so the card must move 50 pixels.
        Invoke(top, "tlpFamMouseDown", cards(2), New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0))
        Invoke(top, "tlpFamMouseMove", cards(2), New MouseEventArgs(MouseButtons.Left, 0, 70, 20, 0))
        Invoke(top, "tlpFamMouseUp", cards(2), New MouseEventArgs(MouseButtons.Left, 1, 70, 20, 0))
        Assert.AreEqual(x0 + 50, cards(2).Left)
        Dim moved() As Rectangle = {cards(1).Bounds, cards(2).Bounds, cards(3).Bounds}
        Invoke(top, "BtnUndoMap_Click", top, EventArgs.Empty)
        Assert.AreEqual(x0, cards(2).Left)
        Invoke(top, "BtnRedoMap_Click", top, EventArgs.Empty)
        ' Redo has to restore the bounds of all three cards, not only the moved one.
        Assert.AreEqual(moved, {cards(1).Bounds, cards(2).Bounds, cards(3).Bounds})
        top.txtMapName.Text = "three"
        Invoke(top, "BtnSaveMap_Click_1", top, EventArgs.Empty)
        Invoke(top, "BtnNewMap_Click", top, EventArgs.Empty)
        OpenMap(MapFile("three"))
        cards = CType(Field(top, "tlpFam"), TableLayoutPanel())
        Assert.AreEqual(moved, {cards(1).Bounds, cards(2).Bounds, cards(3).Bounds})
        ' Fields 5 to 8 of each saved line are the card's X, Y, width and height, in card order.
        Assert.AreEqual(moved.Select(Function(r) r.X & ";" & r.Y & ";" & r.Width & ";" & r.Height),
                        File.ReadAllLines(MapFile("three")).Select(Function(l) String.Join(";", l.Split(";"c), 5, 4)))
    End Sub
    <Test>
    Public Sub CardAddedWithTheChildButtonAfterAZoomStaysInPlaceOnUndo()
        top = MainWindowTests.OpenMain()
        LogInToView(3)
        Invoke(top, "BtnValueMinus_Click", top, EventArgs.Empty)
        ' After a zoom step, card 1's button adds a child card as card 2. Moving card 1 and
        ' undoing that move must leave card 2 where it was added, with Btn21,2 still reading
        ' Moshe.
        CType(top.Controls.Find("Btn1,1", True)(0), Button).PerformClick()
        Dim cards() As TableLayoutPanel = CType(Field(top, "tlpFam"), TableLayoutPanel())
        Dim added As Point = cards(2).Location
        Invoke(top, "tlpFamMouseDown", cards(1), New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0))
        Invoke(top, "tlpFamMouseMove", cards(1), New MouseEventArgs(MouseButtons.Left, 0, 70, 20, 0))
        Invoke(top, "tlpFamMouseUp", cards(1), New MouseEventArgs(MouseButtons.Left, 1, 70, 20, 0))
        Invoke(top, "BtnUndoMap_Click", top, EventArgs.Empty)
        Assert.AreEqual("Moshe", top.Controls.Find("Btn21,2", True)(0).Text)
        Assert.AreEqual(added, cards(2).Location)
    End Sub
    <Test>
    Public Sub PointerMovingOverAndOutOfTheFormItselfLeavesTheCardsAlone()
        MapOfThree()
        Dim cards() As TableLayoutPanel = CType(Field(top, "tlpFam"), TableLayoutPanel())
        Dim before() As Rectangle = {cards(1).Bounds, cards(2).Bounds, cards(3).Bounds}
        ' The form itself is passed as the sender, with no mouse button held, and then the pointer
        ' leaves the form; neither event may move a card.
        Invoke(top, "tlpFamMouseMove", top, New MouseEventArgs(MouseButtons.None, 0, 2, 2, 0))
        Invoke(top, "OnMouseLeave", EventArgs.Empty)
        Assert.AreEqual(before, {cards(1).Bounds, cards(2).Bounds, cards(3).Bounds})
    End Sub
    <Test>
    Public Sub PressOverTheFormItselfStartsNoCardMove()
        MapOfThree()
        Dim before As Object = Field(top, "SizeMove")
        ' A press over the form must leave SizeMove unchanged.
        Invoke(top, "tlpFamMouseDown", top, New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        Assert.AreEqual(before, Field(top, "SizeMove"))
    End Sub
    <Test>
    Public Sub ReleaseOverTheFormItselfOpensNoUndoStep()
        MapOfThree()
        ' A release over the form must not enable Undo.
        Invoke(top, "tlpFamMouseUp", top, New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        Assert.IsFalse(top.BtnUndoMap.Enabled)
    End Sub
    <Test>
    Public Sub MalformedMapFileStopsTheOpen()
        MapOfThree()
        File.WriteAllText(MapFile("bad"), "x;1" & vbCrLf)
        ' The open handler is called by reflection, so its exception arrives wrapped in
        ' TargetInvocationException, and the inner exception must be the cast failure.
        Dim ex = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() OpenMap(MapFile("bad")))
        Assert.IsInstanceOf(Of InvalidCastException)(ex.InnerException)
    End Sub
    <Test>
    Public Sub SeqViewShowsTheFamilyAndPrintScreenSavesThePicture()
        top = MainWindowTests.OpenMain()
        LogInToView(2)
        ' Choosing view 2 turns SetSize from Full to Seq.
        Assert.AreEqual("Seq", SetSize)
        ' The part of the button name after the comma comes from the form's tlpFamUp field.
        Assert.AreEqual("David", top.Controls.Find("Btn21," & Field(top, "tlpFamUp"), True)(0).Text)
        Dim folder As String = Path.Combine(AppPath, "FBPrintScreen")
        Directory.CreateDirectory(folder)
        ' Earlier pictures are removed, so a count of one proves that this click wrote the file.
        For Each old As String In Directory.GetFiles(folder, "FBPs*")
            File.Delete(old)
        Next
        ' AcceptingDialog answers the dialog that the handler shows.
        MainWindowTests.AcceptingDialog(top, "BtnSeqPrintScreen_Click")
        Assert.AreEqual(1, Directory.GetFiles(folder, "FBPs*.jpg").Length)
    End Sub
    <Test>
    Public Sub RightClickMenuRemovesAndRaisesCardsAndZoomShrinksThem()
        MapOfThree()
        Dim cards() As TableLayoutPanel = CType(Field(top, "tlpFam"), TableLayoutPanel())
        ' Card 3 is hidden by its first menu item and card 2 is raised by its third; the pointer
        ' is moved over each card before the right-click.
        For Each k As Integer In {3, 2}
            Invoke(top, "tlpFamMouseMove", cards(k), New MouseEventArgs(MouseButtons.None, 0, 20, 20, 0))
            Invoke(top, "tlpFamMouseDown", cards(k), New MouseEventArgs(MouseButtons.Right, 1, 20, 20, 0))
            cards(k).ContextMenu.MenuItems(If(k = 3, 0, 2)).PerformClick()
        Next
        Assert.IsFalse(cards(3).Visible)
        ' Child index 0 is the front of the parent's z-order, so card 2 now sits above the other
        ' cards.
        Assert.AreEqual(0, cards(1).Parent.Controls.GetChildIndex(cards(2)))
        Dim width As Integer = cards(1).Width
        Invoke(top, "BtnValueMinus_Click", top, EventArgs.Empty)
        ' One zoom step takes TrackBar2 to 86 and shrinks each card.
        Assert.AreEqual(86, top.TrackBar2.Value)
        Assert.Less(cards(1).Width, width)
        top.txtMapName.Text = "two"
        Invoke(top, "BtnSaveMap_Click_1", top, EventArgs.Empty)
        ' The third line, which is card 3, records the hidden state in field 14.
        Assert.AreEqual("Hide", File.ReadAllLines(MapFile("two"))(2).Split(";"c)(14))
    End Sub
    <Test>
    Public Sub DraggingTheZoomInStepsSizesTheCardsToTheChosenZoom()
        MapOfThree()
        Dim cards() As TableLayoutPanel = CType(Field(top, "tlpFam"), TableLayoutPanel())
        Dim width As Integer = cards(1).Width
        ' Stepping through 80 to 70 must size the cards from the final zoom: 70/90 of their first
        ' width, within two pixels. That is the ratio the test takes between the starting zoom and
        ' 70.
        For Each value As Integer In {80, 70}
            top.TrackBar2.Value = value
            Invoke(top, "TrackBar2_Scroll_1", top.TrackBar2, EventArgs.Empty)
        Next
        Assert.AreEqual(width * 70 / 90, cards(1).Width, 2)
    End Sub
    <Test>
    Public Sub SeqOfThreeFamiliesSavedAndReopenedFromTheSeqFolderShowsThemInTheirPlacesAndAMapOpenStartsInTheMapFolder()
        top = MainWindowTests.OpenMain()
        MainWindowTests.AddPerson(5, "Avraham", "Cohen", #1/1/1920#, 1)
        MainWindowTests.AddPerson(6, "Rivka", "Cohen", #1/1/1922#, 0)
        MainWindowTests.AddFamily(3, "Cohen", "Avraham", "Rivka", #1/1/1945#, 1, 0)
        MainWindowTests.Place(3, 5, 21, 3) : MainWindowTests.Place(3, 6, 22, 3) : MainWindowTests.Place(3, 1, 1, 1)
        ' Avraham and Rivka form family 3, and family 1's child slot 21 is linked to it, so the
        ' Seq view can load family 3 from family 1.
        Exec("UPDATE tbl_child_fam SET loadcfamid = 3 WHERE famid = 1 AND cnumber = 21")
        LogInToView(2)
        CType(top.Controls.Find("Btn21,100", True)(0), Button).PerformClick()
        CType(top.Controls.Find("Btn1,100", True)(0), Button).PerformClick()
        ' For cards 99 to 101, collects the text of button 21 and the card's bounds, which a
        ' reopen must bring back unchanged.
        Dim shown = Function() Enumerable.Range(99, 3).Select(Function(k) top.Controls.Find("Btn21," & k, True)(0).Text & " " &
                                                           CType(Field(top, "tlpFam"), TableLayoutPanel())(k).Bounds.ToString()).ToArray()
        Dim before() As String = shown()
        StringAssert.StartsWith("Avraham", before(0))
        top.txtMapName.Text = "three"
        Invoke(top, "BtnSaveMap_Click_1", top, EventArgs.Empty)
        Dim seq As String = FBDataSeqFolderLocation.Replace("\", "/") & "/three.seq"
        ' Field 1 of each line is a family id, giving 3, 1 and 2 in card order.
        Assert.AreEqual({"3", "1", "2"}, File.ReadAllLines(seq).Select(Function(l) l.Split(";"c)(1)))
        ' As after a new start, no card is built but the shown family's.
        SetField("tlpFam", New TableLayoutPanel(1000) {})
        ' Switching to view 0 and back to 2 rebuilds the Seq view from the emptied card array.
        top.cmbView.SelectedIndex = 0 : top.cmbView.SelectedIndex = 2
        ' An earlier map open leaves its file name in the dialog.
        top.OpenFileMap.FileName = MapFile("three")
        ' The dialog must start in the Seq folder, even though a map path was left in it.
        Assert.AreEqual("Seq", OpenMap(seq))
        Assert.AreEqual(before, shown())
        ' Nothing holds the opened seq any more, so it can be written over.
        Call New FileStream(seq, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Dispose()
        ' And the seq's name left in the dialog does not start a map open in the Seq folder.
        top.cmbView.SelectedIndex = 3
        Invoke(top, "BtnSaveMap_Click_1", top, EventArgs.Empty)
        ' The map open must start in the Maps folder, even though the seq name was the last one
        ' used in the dialog.
        Assert.AreEqual("Maps", OpenMap(MapFile("three")))
    End Sub

    ''' <summary>
    ''' These X11 calls go through libX11 and the XTest library libXtst, which injects key events as
    ''' a keyboard does; they need a running X display.
    ''' </summary>
    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XKeysymToKeycode Lib "libX11.so.6" (ByVal display As IntPtr, ByVal keysym As IntPtr) As Byte
    Private Declare Function XSetInputFocus Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByVal revert As Integer, ByVal time As IntPtr) As Integer
    Private Declare Function XFlush Lib "libX11.so.6" (ByVal display As IntPtr) As Integer
    Private Declare Function XTestFakeKeyEvent Lib "libXtst.so.6" (ByVal display As IntPtr, ByVal keycode As UInteger, ByVal down As Boolean, ByVal delay As IntPtr) As Integer

    ''' <summary>Holds or lets go of the left Ctrl key on the X display, as a user does, with the main window focused.</summary>
    Private Sub CtrlKey(ByVal down As Boolean)
        Dim d As IntPtr = XOpenDisplay(IntPtr.Zero)
        XSetInputFocus(d, top.Handle, 1, IntPtr.Zero)
        ' &HFFE3 is the X keysym of the left Control key. It is turned into the display's key code
        ' before the fake press or release.
        XTestFakeKeyEvent(d, XKeysymToKeycode(d, New IntPtr(&HFFE3)), down, IntPtr.Zero)
        ' XFlush sends the queued requests to the X server.
        XFlush(d)
        ' About 400 ms of message pumping gives the key event time to reach the window before the
        ' key state is checked.
        For i As Integer = 1 To 20
            Application.DoEvents() : Threading.Thread.Sleep(20)
        Next
    End Sub

    <Test>
    Public Sub CtrlClickSelectsCardsThatMoveTogetherUntilTheSelectionIsCancelled()
        MapOfThree()
        Dim cards() As TableLayoutPanel = CType(Field(top, "tlpFam"), TableLayoutPanel())
        Dim x() As Integer = {0, cards(1).Left, cards(2).Left, cards(3).Left}
        ' Ctrl is held through real X key events, and the assertion checks it through
        ' My.Computer.Keyboard. Finally releases it even if an assertion fails.
        CtrlKey(True)
        Try
            Assert.IsTrue(My.Computer.Keyboard.CtrlKeyDown)
            For Each k As Integer In {1, 2}
                Invoke(top, "tlpFamMouseDown", cards(k), New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0))
                Invoke(top, "tlpFamMouseUp", cards(k), New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0))
            Next
        Finally
            CtrlKey(False)
        End Try
        ' The Ctrl-clicks mark both cards AliceBlue and move neither.
        Assert.AreEqual({Color.AliceBlue, Color.AliceBlue}, {cards(1).BackColor, cards(2).BackColor})
        Assert.AreEqual({x(1), x(2)}, {cards(1).Left, cards(2).Left})
        Invoke(top, "tlpFamMouseDown", cards(2), New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0))
        Invoke(top, "tlpFamMouseMove", cards(2), New MouseEventArgs(MouseButtons.Left, 0, 50, 20, 0))
        Invoke(top, "tlpFamMouseUp", cards(2), New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0))
        ' A 30-pixel drag of card 2 moves both selected cards and leaves card 3 in place.
        Assert.AreEqual({x(1) + 30, x(2) + 30, x(3)}, {cards(1).Left, cards(2).Left, cards(3).Left})
        Invoke(top, "BtnMultiSelectCancel_Click", top, EventArgs.Empty)
        Assert.IsFalse(top.BtnMultiSelectCancel.Enabled)
        Invoke(top, "tlpFamMouseDown", cards(2), New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0))
        Invoke(top, "tlpFamMouseMove", cards(2), New MouseEventArgs(MouseButtons.Left, 0, 50, 20, 0))
        Invoke(top, "tlpFamMouseUp", cards(2), New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0))
        ' After the cancel only card 2 moves, so it ends 60 pixels right of its start while card 1
        ' stays at 30.
        Assert.AreEqual({x(1) + 30, x(2) + 60}, {cards(1).Left, cards(2).Left})
    End Sub

    <Test>
    Public Sub SaveAsAsksForANameThenSavesAndColoursChangeFromMenuAndButton()
        MapOfThree()
        Dim cards() As TableLayoutPanel = CType(Field(top, "tlpFam"), TableLayoutPanel())
        ' The colour dialog returns this colour once the timer below closes it with OK.
        top.ColorDialog1.Color = Color.Orange
        Invoke(top, "tlpFamMouseMove", cards(2), New MouseEventArgs(MouseButtons.None, 0, 20, 20, 0))
        Invoke(top, "tlpFamMouseDown", cards(2), New MouseEventArgs(MouseButtons.Right, 1, 20, 20, 0))
        ' The menu's colour dialog is modal, so after 300 ms the timer sets OK on the first modal
        ' form other than the main window.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               For Each f As Form In Application.OpenForms
                                   If f IsNot top AndAlso f.Modal Then f.DialogResult = DialogResult.OK : Exit For
                               Next
                           End Sub
        t.Start()
        cards(2).ContextMenu.MenuItems(1).PerformClick()
        Assert.AreEqual(Color.Orange.ToArgb(), cards(2).BackColor.ToArgb())
        top.txtMapName.Text = ""
        ' With no name, Save As only shows the name box; the second call, with a name given,
        ' saves.
        Invoke(top, "BtnSaveAsMap_Click_1", top, EventArgs.Empty)
        Assert.IsTrue(top.txtMapName.Visible)
        top.txtMapName.Text = "other"
        Invoke(top, "BtnSaveAsMap_Click_1", top, EventArgs.Empty)
        Assert.AreEqual("other", top.lblMapName.Text)
        ' The second line, which is card 2, stores the colour as its ARGB number in field 12.
        Assert.AreEqual(CStr(Color.Orange.ToArgb()), File.ReadAllLines(MapFile("other"))(1).Split(";"c)(12))
        top.ColorDialog1.Color = Color.Green
        ' The colour button's choice shows on card 3 and must survive a save and reopen.
        MainWindowTests.AcceptingDialog(top, "BtnChangeColorMap_Click_1")
        Assert.AreEqual(Color.Green.ToArgb(), cards(3).BackColor.ToArgb())
        Invoke(top, "BtnSaveMap_Click_1", top, EventArgs.Empty)
        OpenMap(MapFile("other"))
        Assert.AreEqual(Color.Green.ToArgb(), CType(Field(top, "tlpFam"), TableLayoutPanel())(3).BackColor.ToArgb())
    End Sub

    <Test>
    Public Sub CalendarGetsADataFolderWithASpaceAsOneArgument()
        top = MainWindowTests.OpenMain()
        ' A started.txt left by an earlier test is removed first.
        File.Delete(Path.Combine(AppPath, "started.txt"))
        Environment.CurrentDirectory = AppPath
        ' The data folder path contains a space, in "Family Book", and must reach the calendar as
        ' one quoted argument.
        FBFileLocation = Path.Combine(Path.GetTempPath(), "Family Book", "FBFiles")
        Invoke(top, "BtnCalendar_Click_1", top, EventArgs.Empty)
        Assert.AreEqual("FamilyBookCalendar.exe Eng """ & FBFileLocation & """ yeEdit FamilyBookPro " & DayTimeCache & " " & DateStrFormatM, StartedProgramsTests.Started())
    End Sub
End Class
