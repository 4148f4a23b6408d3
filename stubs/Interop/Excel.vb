' Stand-in for Microsoft Excel's interop (Microsoft.Office.Interop.Excel), a host program that
' can't run here. It keeps the cells the code writes; when the code shows the workbook (Visible),
' each sheet is written as tab-separated text to Book<n>.txt in the program's folder.
Namespace Microsoft.Office.Interop.Excel
    Public Class Application
        Public ReadOnly Workbooks As New Workbooks
        Private mVisible As Boolean

        Public Property Visible() As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If value Then Workbooks.WriteAll()
            End Set
        End Property
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly books As New List(Of Workbook)

        ''' <summary>
        ''' The Template argument is ignored, and every new book gets the single sheet Sheet1; Excel
        ''' builds the book from the template, or with as many sheets as its SheetsInNewWorkbook
        ''' setting.
        ''' </summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim book As New Workbook("Book" & (books.Count + 1))
            books.Add(book)
            Return book
        End Function

        Friend Sub WriteAll()
            For Each book As Workbook In books
                book.Write(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, book.Name & ".txt"))
            Next
        End Sub
    End Class

    Public Class Workbook
        Public ReadOnly Name As String
        Private ReadOnly mSheets As New List(Of Worksheet)

        Friend Sub New(ByVal bookName As String)
            Name = bookName
            mSheets.Add(New Worksheet("Sheet1"))
        End Sub

        ' A sheet by its name (compared without case, as Excel does) or by its number from 1.
        Public ReadOnly Property Sheets(ByVal index As Object) As Object
            Get
                ' A name or number with no sheet throws ArgumentException or
                ' ArgumentOutOfRangeException here, where Excel raises a COMException.
                If TypeOf index Is String Then
                    For Each sheet As Worksheet In mSheets
                        If String.Equals(sheet.Name, index, StringComparison.OrdinalIgnoreCase) Then Return sheet
                    Next
                    Throw New ArgumentException("No sheet named " & index)
                End If
                Return mSheets(CInt(index) - 1)
            End Get
        End Property

        Friend Sub Write(ByVal file As String)
            Using w As New StreamWriter(file, False, System.Text.Encoding.UTF8)
                For Each sheet As Worksheet In mSheets
                    w.WriteLine("[" & sheet.Name & "]")
                    sheet.Write(w)
                Next
            End Using
        End Sub
    End Class

    Public Class Worksheet
        Public ReadOnly Name As String
        Public ReadOnly Cells As New Range

        Friend Sub New(ByVal sheetName As String)
            Name = sheetName
        End Sub

        Friend Sub Write(ByVal w As TextWriter)
            Dim rows As Integer = 0, cols As Integer = 0
            For Each key As Point In Cells.cellsByPlace.Keys
                rows = Math.Max(rows, key.Y)
                cols = Math.Max(cols, key.X)
            Next
            For r As Integer = 1 To rows
                Dim line(cols - 1) As String
                For c As Integer = 1 To cols
                    Dim cell As Cell = Nothing
                    If Cells.cellsByPlace.TryGetValue(New Point(c, r), cell) Then line(c - 1) = Convert.ToString(cell.Value)
                Next
                w.WriteLine(String.Join(vbTab, line))
            Next
        End Sub
    End Class

    ' The sheet's cells: Cells(row, column) reads or writes one cell.
    Public Class Range
        Friend ReadOnly cellsByPlace As New Dictionary(Of Point, Cell)

        Default Public Property Item(ByVal row As Object, ByVal column As Object) As Object
            Get
                Dim place As New Point(CInt(column), CInt(row))
                If Not cellsByPlace.ContainsKey(place) Then cellsByPlace(place) = New Cell
                Return cellsByPlace(place)
            End Get
            Set(ByVal value As Object)
                Dim cell As Cell = Item(row, column)
                cell.Value = If(TypeOf value Is Cell, DirectCast(value, Cell).Value, value)
            End Set
        End Property
    End Class

    Public Class Cell
        Public Value As Object
        Public ReadOnly Font As New Font
    End Class

    Public Class Font
        Public Bold As Boolean
    End Class
End Namespace
