' Stand-in for Microsoft PowerPoint, a host program that can't run here. The code reaches it only
' late-bound, through CreateObject("PowerPoint.Application"); Mono's CreateObject looks through the
' .dll and .exe files of the program's folder for a class whose ProgId attribute fits, so this
' library only has to sit beside the program. Like PowerPoint, one running instance holds every
' presentation. It keeps the slides the code adds and the pictures put on them (file, left, top,
' width, height in points). While PowerPoint is shown (Visible), each presentation is written as
' text to Presentation<n>.txt in the program's folder, again at every change, so a run can be checked.
Imports System.Globalization
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.PowerPoint
    <ProgId("PowerPoint.Application")>
    Public Class Application
        Private Shared ReadOnly running As New Presentations
        Friend Shared Shown As Boolean

        Public ReadOnly Property Presentations() As Presentations
            Get
                Return running
            End Get
        End Property

        Public Property Visible() As Boolean
            Get
                Return Shown
            End Get
            Set(ByVal value As Boolean)
                Shown = value
                If value Then running.WriteAll()
            End Set
        End Property
    End Class

    Public Class Presentations
        Private ReadOnly list As New List(Of Presentation)

        Public Function Add(Optional ByVal WithWindow As Object = True) As Presentation
            Dim pres As New Presentation("Presentation" & (list.Count + 1))
            list.Add(pres)
            pres.Changed()
            Return pres
        End Function

        Friend Sub WriteAll()
            For Each pres As Presentation In list
                pres.Changed()
            Next
        End Sub
    End Class

    Public Class Presentation
        Public ReadOnly Name As String
        Public ReadOnly Slides As Slides

        Friend Sub New(ByVal presName As String)
            Name = presName
            Slides = New Slides(Me)
        End Sub

        Friend Sub Changed()
            If Not Application.Shown Then Return
            Using w As New StreamWriter(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name & ".txt"), False, System.Text.Encoding.UTF8)
                w.WriteLine(Name)
                For i As Integer = 0 To Slides.list.Count - 1
                    w.WriteLine("Slide " & (i + 1) & " layout " & Slides.list(i).Layout)
                    For Each pic As Shape In Slides.list(i).Shapes.list
                        w.WriteLine(String.Format(CultureInfo.InvariantCulture, "Picture {0} left {1:0.##} top {2:0.##} width {3:0.##} height {4:0.##}", pic.FileName, pic.Left, pic.Top, pic.Width, pic.Height))
                    Next
                Next
            End Using
        End Sub
    End Class

    Public Class Slides
        Private ReadOnly owner As Presentation
        Friend ReadOnly list As New List(Of Slide)

        Friend Sub New(ByVal pres As Presentation)
            owner = pres
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return list.Count
            End Get
        End Property

        ' Index counts from 1; Layout 12 is PowerPoint's blank slide.
        Public Function Add(ByVal Index As Integer, ByVal Layout As Integer) As Slide
            Dim slide As New Slide(owner, Layout)
            list.Insert(Index - 1, slide)
            owner.Changed()
            Return slide
        End Function
    End Class

    Public Class Slide
        Public ReadOnly Layout As Integer
        Public ReadOnly Shapes As Shapes

        Friend Sub New(ByVal pres As Presentation, ByVal slideLayout As Integer)
            Layout = slideLayout
            Shapes = New Shapes(pres)
        End Sub
    End Class

    Public Class Shapes
        Private ReadOnly owner As Presentation
        Friend ReadOnly list As New List(Of Shape)

        Friend Sub New(ByVal pres As Presentation)
            owner = pres
        End Sub

        Public Function AddPicture(ByVal FileName As String, ByVal LinkToFile As Object, ByVal SaveWithDocument As Object,
                                   ByVal Left As Single, ByVal Top As Single, Optional ByVal Width As Single = -1, Optional ByVal Height As Single = -1) As Shape
            Dim pic As New Shape With {.FileName = FileName, .Left = Left, .Top = Top, .Width = Width, .Height = Height}
            list.Add(pic)
            owner.Changed()
            Return pic
        End Function
    End Class

    ' A picture on a slide.
    Public Class Shape
        Public FileName As String
        Public Left, Top, Width, Height As Single
    End Class
End Namespace
