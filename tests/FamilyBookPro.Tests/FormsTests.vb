Imports FamilyBookPro

<TestFixture, Category("ProgramStart"), Apartment(Threading.ApartmentState.STA)>
Public Class FormsTests
    Inherits ProgramTests

    ''' <summary>
    ''' Every form of both programs is made and shown on a started program's database, so a
    ''' missing resource or a control that nothing creates fails here.
    ''' </summary>
    <Test>
    Public Sub EveryFormOfBothProgramsOpens()
        Dim top As frmTop = StartProgram()
        CloseDialogs()
        Dim failed As New List(Of String)
        For Each program As Type In {GetType(frmTop), GetType(FamilyBookStart.Form1)}
            For Each formType As Type In program.Assembly.GetTypes()
                If Not formType.IsSubclassOf(GetType(Form)) OrElse formType Is GetType(frmTop) OrElse formType Is GetType(frmFirst) Then Continue For
                Try
                    Environment.CurrentDirectory = Path.GetDirectoryName(FBFileLocation)
                    Using f As Form = DirectCast(Activator.CreateInstance(formType), Form)
                        f.Show()
                        Application.DoEvents()
                    End Using
                Catch ex As Exception
                    failed.Add(formType.Name & ": " & ex.GetBaseException().Message)
                End Try
            Next
        Next
        CollectionAssert.IsEmpty(failed)
    End Sub
End Class
