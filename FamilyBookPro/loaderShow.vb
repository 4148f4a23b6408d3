''' <summary>
''' Message-only wait window: shows lblMessageOnlyTop and lblMessageOnly while a family or the
''' view is loaded, and is closed by the caller when the work is done.
''' </summary>
Public Class loaderShow

    Private Sub loaderShow_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If ColorSelectInt <> 0 Then Me.BackColor = Color.FromArgb(ColorSelectInt)
    End Sub
End Class
