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

    ''' <summary>Each card's slot, family, place, size, zoom, range, colour and hide flag: the fields a reopened map reads back.</summary>
    Private Function Layout(ByVal lines() As String) As String
        Dim cards As New List(Of String)
        For Each line As String In lines
            Dim f As New List(Of String)(line.Split(";"c))
            f.RemoveAt(13) : f.RemoveRange(2, 3)
            cards.Add(String.Join(";", f))
        Next
        Return String.Join(vbLf, cards)
    End Function

    Private Function MapFile(ByVal name As String) As String
        Return FBDataMapFolderLocation.Replace("\", "/") & "/" & name & ".map"
    End Function

    <Test>
    Public Sub SavedLayoutOfThreeFamiliesReopensTheSame()
        MapOfThree()
        top.txtMapName.Text = "three"
        Invoke(top, "BtnSaveMap_Click_1", top, EventArgs.Empty)
        Dim saved() As String = File.ReadAllLines(MapFile("three"))
        Assert.AreEqual(3, saved.Length)
        Assert.AreEqual(20, saved(0).Split(";"c).Length)
        top.OpenFileMap.FileName = MapFile("three")
        Dim t As New Timer With {.Interval = 500}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f IsNot top AndAlso f.AcceptButton IsNot Nothing Then t.Stop() : f.BeginInvoke(New MethodInvoker(AddressOf f.AcceptButton.PerformClick)) : Exit For
                               Next
                           End Sub
        t.Start()
        Invoke(top, "BtnOpenMap_Click_1", top, EventArgs.Empty)
        t.Stop()
        File.Delete(MapFile("three"))
        top.txtMapName.Text = "three"
        Invoke(top, "BtnSaveMap_Click_1", top, EventArgs.Empty)
        Assert.AreEqual(Layout(saved), Layout(File.ReadAllLines(MapFile("three"))))
    End Sub
End Class
