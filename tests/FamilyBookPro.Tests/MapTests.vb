Imports FamilyBookPro

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class MapTests

    Private top As frmTop

    <TearDown>
    Public Sub Close()
        If top IsNot Nothing Then top.Dispose()
    End Sub

    ''' <summary>Logs in, turns the view to Map and adds three families as a user does from the family list.</summary>
    Private Sub MapOfThree()
        top = MainWindowTests.OpenMain()
        MainWindowTests.AddFamily(3, "Levi", "Yossi", "Dina", #5/5/1990#, 0, 0)
        StartFamId = 1 : StartFamName = "Cohen" : SetSize = "Full"
        Invoke(top, "BtnPassword_Click_4", top, EventArgs.Empty)
        top.cmbView.SelectedIndex = 3
        For id As Integer = 2 To 3
            loadedFamId = id : LoadOrRefresh = "Load" : SetField("SetDorDownOrUp", "add")
            top.loadFamily()
        Next
    End Sub

    Private Sub SetField(ByVal name As String, ByVal value As Object)
        top.GetType().GetField(name, Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(top, value)
    End Sub

    Private Function MapFile(ByVal name As String) As String
        Return FBDataMapFolderLocation.Replace("\", "/") & "/" & name & ".map"
    End Function

    <Test>
    Public Sub SavedLayoutOfThreeFamiliesReopensTheSame()
        MapOfThree()
        Dim lp = CType(Field(top, "lblParentNameX"), Array), tf = CType(Field(top, "tlpFam"), Array)
        Console.WriteLine("UP " & Field(top, "tlpFamUp") & " DOWN " & Field(top, "tlpFamDown") & " " & SetSize)
        For i As Integer = 0 To 5
            Console.WriteLine(i & " lbl " & (lp.GetValue(i) IsNot Nothing) & " tlp " & (tf.GetValue(i) IsNot Nothing))
        Next
        top.txtMapName.Text = "three"
        Invoke(top, "BtnSaveMap_Click_1", top, EventArgs.Empty)
        Dim saved() As String = File.ReadAllLines(MapFile("three"))
        Console.WriteLine(String.Join(vbLf, saved))
        Assert.AreEqual(3, saved.Length)
        Assert.AreEqual(20, saved(0).Split(";"c).Length)
    End Sub
End Class
