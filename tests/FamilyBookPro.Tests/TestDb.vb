Imports System.Reflection
Imports FamilyBookPro

<Assembly: FreshForms>

''' <summary>
''' What the tests share: a fresh copy of the built database in a temporary folder, with the
''' program's paths and connection pointed at it as frmFirst's LoadPaths and Loader set them, and
''' a way to run a form's private handlers as its events would.
''' </summary>
Friend Module TestDb

    ''' <summary>Copies the build's FBFiles into a new temporary folder and returns that FBFiles.</summary>
    Friend Function FreshDatabase() As String
        Dim source As String = Path.Combine(TestContext.CurrentContext.TestDirectory, "FBFiles")
        Dim target As String = Path.Combine(Path.GetTempPath(), "FamilyBookTest", Guid.NewGuid().ToString("N"), "FBFiles")
        For Each folder As String In Directory.GetDirectories(source, "*", SearchOption.AllDirectories)
            Directory.CreateDirectory(target & folder.Substring(source.Length))
        Next
        Directory.CreateDirectory(target)
        For Each file As String In Directory.GetFiles(source, "*", SearchOption.AllDirectories)
            IO.File.Copy(file, target & file.Substring(source.Length))
        Next
        If con.State = ConnectionState.Open Then con.Close()
        ' The loader's modes, as a new start of the program has them, whatever an earlier test left.
        FormFocusLoader = "None" : FormFocusAddPics = "" : FormFocus20PicsShow = ""
        AppPath = TestContext.CurrentContext.TestDirectory
        FBFileLocation = target
        Using first As New frmFirst
            Invoke(first, "setAllPath")
        End Using
        DbSource = "Data Source=" & FBFileLocation & "\FamilyBookDataBase.mdb; Jet OLEDB:Database Password=x;"
        con.ConnectionString = DbProvider & DbSource
        Return target
    End Function

    ''' <summary>Runs one SQL statement on the test database and returns the first column of the first row.</summary>
    Friend Function Scalar(ByVal sqlText As String) As Object
        Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(FBFileLocation, "FamilyBookDataBase.mdb"))
            c.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sqlText, c)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Runs SQL with parameters on the test database and returns the id of the row it inserted.</summary>
    Friend Function Exec(ByVal sqlText As String, ParamArray values() As Object) As Integer
        Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(FBFileLocation, "FamilyBookDataBase.mdb"))
            c.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sqlText, c)
                For Each v As Object In values
                    cmd.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = v})
                Next
                cmd.ExecuteNonQuery()
                cmd.CommandText = "SELECT last_insert_rowid()"
                Return CInt(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>Once a window of type T shows (a modal one, opened by the call after this), runs act on it;
    ''' returns the watch, to stop when that call is back.</summary>
    Friend Function WhenShown(Of T As Form)(ByVal act As Action(Of T)) As Timer
        Dim watch As New Timer With {.Interval = 300}
        Dim seen As T = Nothing
        AddHandler watch.Tick, Sub()
                                   Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                   ' A window first seen may still be in its Load (whose DoEvents runs this tick), before
                                   ' its modal loop starts; it is acted on at the next tick.
                                   If f Is Nothing OrElse f IsNot seen Then seen = f : Exit Sub
                                   watch.Stop()
                                   act(f)
                               End Sub
        watch.Start()
        Return watch
    End Function

    ''' <summary>Calls a member of a form or module by name, private ones included.</summary>
    Friend Function Invoke(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Dim t As Type = If(TypeOf target Is Type, DirectCast(target, Type), target.GetType())
        Dim flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
        Dim m As MethodInfo = t.GetMethod(name, flags, Nothing, Type.GetTypeArray(args), Nothing)
        If m Is Nothing Then m = t.GetMethod(name, flags)
        Return m.Invoke(If(TypeOf target Is Type, Nothing, target), args)
    End Function

    ''' <summary>Reads a field of a form, private ones included.</summary>
    Friend Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function
End Module

''' <summary>
''' Before each fixture the program's windows are closed, its default form instances (My.Forms)
''' dropped and its modules' globals set back as a new start of the program has them, so each
''' fixture meets the program as a new start makes it; the run's end does the same, so that the
''' unloading of the tests' domain finalizes little. After each test, what it left behind (forms
''' it made and dropped, their fonts) is finalized while no window draws: left to Mono's finalizer
''' thread, a font freed in libgdiplus while the next test draws can crash the process.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public Class FreshFormsAttribute
    Inherits Attribute
    Implements ITestAction

    Private Shared lastFixture As Type

    Public ReadOnly Property Targets As ActionTargets Implements ITestAction.Targets
        Get
            Return ActionTargets.Test Or ActionTargets.Suite
        End Get
    End Property

    Public Sub BeforeTest(ByVal test As NUnit.Framework.Interfaces.ITest) Implements ITestAction.BeforeTest
        If test.IsSuite OrElse test.TypeInfo.Type Is lastFixture Then Exit Sub
        lastFixture = test.TypeInfo.Type
        Fresh()
        AfterTest(test) ' what closing the windows left behind, too
    End Sub

    Private Sub Fresh()
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            f.Dispose()
        Next
        Dim forms As Object = Global.FamilyBookPro.My.MyProject.Forms
        For Each p As PropertyInfo In forms.GetType().GetProperties()
            If p.PropertyType.IsSubclassOf(GetType(Form)) Then p.SetValue(forms, Nothing)
        Next
        For Each t As Type In GetType(varaiables).Assembly.GetTypes()
            If Not t.IsDefined(GetType(Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute), False) Then Continue For
            For Each f As FieldInfo In t.GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
                If Not f.IsLiteral AndAlso Not f.IsInitOnly Then f.SetValue(Nothing, Nothing)
            Next
            If t.TypeInitializer IsNot Nothing Then t.TypeInitializer.Invoke(Nothing, Nothing)
        Next
    End Sub

    Public Sub AfterTest(ByVal test As NUnit.Framework.Interfaces.ITest) Implements ITestAction.AfterTest
        If test.IsSuite Then Fresh() ' the run's end
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Class
