' Stand-in for System.Data.OleDb with the Jet 4.0 provider (Microsoft Access .mdb), which Mono does
' not implement. The same types, with only the members the program calls, hand the work on to
' SQLite through Mono.Data.Sqlite: the .mdb named in the Jet connection string is opened as a SQLite
' file, and the few Jet-only SQL forms the program sends are rewritten into SQLite's.
Namespace OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Inner As New SqliteConnection()
        Private text As String = ""

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetText))
        End Sub

        ''' <summary>
        ''' "Provider=…;Data Source=C:\x\FamilyBookDataBase.mdb; Jet OLEDB:Database Password=…;"
        ''' opens C:/x/FamilyBookDataBase.mdb. The password is not used.
        ''' </summary>
        Public Property ConnectionString() As String
            Get
                Return text
            End Get
            Set(ByVal value As String)
                text = value
                Dim source As String = Regex.Match(value, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim()
                Inner.ConnectionString = If(source = "", "", "Data Source=" & source.Replace("\", "/") & ";FailIfMissing=True")
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        ''' <summary>
        ''' As Jet's: closes and forgets the connection string, which may then be set again.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Close()
            ConnectionString = ""
        End Sub
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Inner As New SqliteCommand()
        Private text As String
        Private con As OleDbConnection

        Public ReadOnly Property Parameters() As New OleDbParameterCollection(Inner.Parameters)

        Public Property CommandType() As CommandType

        Public Property CommandText() As String
            Get
                Return text
            End Get
            Set(ByVal value As String)
                text = value
                Inner.CommandText = JetSql.ToSqlite(value)
            End Set
        End Property

        Public Property Connection() As OleDbConnection
            Get
                Return con
            End Get
            Set(ByVal value As OleDbConnection)
                con = value
                Inner.Connection = value.Inner
            End Set
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly list As SqliteParameterCollection

        Friend Sub New(ByVal parameters As SqliteParameterCollection)
            list = parameters
        End Sub

        ''' <summary>
        ''' Jet binds each ? by position whatever name it is given, so the value goes in unnamed.
        ''' </summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            list.Add(New SqliteParameter() With {.Value = value})
        End Sub

        Public Sub Clear()
            list.Clear()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Friend ReadOnly Inner As New SqliteDataAdapter()
        Private cmd As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Me.New(New OleDbCommand() With {.CommandText = selectCommandText, .Connection = selectConnection})
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Property SelectCommand() As OleDbCommand
            Get
                Return cmd
            End Get
            Set(ByVal value As OleDbCommand)
                cmd = value
                Inner.SelectCommand = value.Inner
            End Set
        End Property

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Fill(dataSet, srcTable)
        End Function

        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Update(dataSet, srcTable)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Builds the adapter's INSERT, UPDATE and DELETE from its SELECT. The AutoNumber id, reported
    ''' as auto-increment, stays out of INSERT and UPDATE, and rows are found by their key alone.
    ''' </summary>
    Public Class OleDbCommandBuilder
        Private ReadOnly Inner As SqliteCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Inner = New SqliteCommandBuilder(adapter.Inner)
            Inner.ConflictOption = ConflictOption.OverwriteChanges
        End Sub

        Public Property QuotePrefix() As String
            Get
                Return Inner.QuotePrefix
            End Get
            Set(ByVal value As String)
                Inner.QuotePrefix = value
            End Set
        End Property

        Public Property QuoteSuffix() As String
            Get
                Return Inner.QuoteSuffix
            End Get
            Set(ByVal value As String)
                Inner.QuoteSuffix = value
            End Set
        End Property
    End Class

    Friend Module JetSql
        ''' <summary>
        ''' "SELECT TOP 1 * FROM t ORDER BY id DESC" becomes "SELECT * FROM t ORDER BY id DESC LIMIT 1",
        ''' "DELETE * FROM" becomes "DELETE FROM", and "a &amp; ' ' &amp; b" becomes
        ''' "ifnull(jettext(a),'') || ifnull(jettext(' '),'') || ifnull(jettext(b),'')", since Jet's &amp;
        ''' reads NULL as '' and a date as its text in the system's short-date format.
        ''' </summary>
        Function ToSqlite(ByVal sql As String) As String
            Dim top As Match = Regex.Match(sql, "^\s*SELECT\s+TOP\s+(\d+)\s+", RegexOptions.IgnoreCase)
            If top.Success Then sql = "SELECT " & sql.Substring(top.Length).Trim().TrimEnd(";"c) & " LIMIT " & top.Groups(1).Value
            sql = Regex.Replace(sql, "^\s*DELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            Return Regex.Replace(sql, "(?:('[^']*'|\w+)\s*&\s*)+('[^']*'|\w+)", AddressOf Concatenation)
        End Function

        Private Function Concatenation(ByVal chain As Match) As String
            Dim parts As New List(Of String)
            For Each operand As Match In Regex.Matches(chain.Value, "'[^']*'|\w+")
                parts.Add("ifnull(jettext(" & operand.Value & "),'')")
            Next
            Return String.Join(" || ", parts)
        End Function
    End Module

    ''' <summary>A stored date ("1980-03-15 00:00:00") as Jet's &amp; gives it: "15/03/1980" under he-IL.</summary>
    <SqliteFunction(Name:="jettext", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetText
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Date
            If Not Date.TryParseExact(TryCast(args(0), String), "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return args(0)
            Return If(d.TimeOfDay.Ticks = 0, d.ToShortDateString(), d.ToString())
        End Function
    End Class

End Namespace
