Imports FamilyBookPro

''' <summary>
''' The base of the fixtures that run the program from its start: it starts it, closes its modal
''' dialogs while a test wants that, and stops doing so after each test.
''' </summary>
Public MustInherit Class ProgramTests

    ''' <summary>
    ''' Starts the program as My.Application does (its main form frmFirst) from a folder holding a
    ''' fresh FBFiles and FamilyBookConfig.ini, answers the first-run language dialog with a click,
    ''' and returns the main window once it shows.
    ''' </summary>
    Friend Shared Function StartProgram(Optional ByVal fbFiles As String = Nothing) As frmTop
        If fbFiles Is Nothing Then fbFiles = TestDb.FreshDatabase()
        languageAsked = False
        Dim folder As String = Path.GetDirectoryName(fbFiles)
        File.WriteAllText(Path.Combine(folder, "FamilyBookConfig.ini"), "[Default]" & vbLf & "FBFileLocation=" & fbFiles & vbLf)
        Environment.CurrentDirectory = folder
        aLang = ""
        Dim answer As New Timer With {.Interval = 300}
        AddHandler answer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms
                                        If TypeOf f Is frmFirstLang Then languageAsked = True : TestDb.Invoke(f, "BtnLangEng_Click", f, EventArgs.Empty) : Exit For
                                    Next
                                End Sub
        answer.Start()
        Global.FamilyBookPro.My.MyProject.Forms.frmFirst.Show()
        Dim until As Date = Now.AddSeconds(60)
        Do While Now < until
            Application.DoEvents()
            For Each f As Form In Application.OpenForms
                If TypeOf f Is frmTop AndAlso f.Visible Then answer.Stop() : Return DirectCast(f, frmTop)
            Next
            Threading.Thread.Sleep(20)
        Loop
        answer.Stop()
        Return Nothing
    End Function

    Private Shared closer As Timer

    ''' <summary>Whether the last start asked for the language.</summary>
    Friend Shared languageAsked As Boolean

    ''' <summary>Stops closing dialogs and closes the program's windows, so the next test starts clean.</summary>
    <TearDown>
    Public Sub StopClosingDialogs()
        If closer IsNot Nothing Then closer.Dispose()
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            f.Dispose()
        Next
    End Sub

    ''' <summary>Closes each modal dialog the program opens while running, and returns their types.</summary>
    Friend Shared Function CloseDialogs() As List(Of Type)
        Dim shown As New List(Of Type)
        closer = New Timer With {.Interval = 300}
        AddHandler closer.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal Then shown.Add(f.GetType()) : f.Close() : Exit For
                               Next
                           End Sub
        closer.Start()
        Return shown
    End Function

End Class
