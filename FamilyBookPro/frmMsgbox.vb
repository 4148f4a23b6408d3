''' <summary>
''' Shows the administrator password and a note that dragging pictures works only after a restart,
''' with labels in Hebrew or English chosen by varaiables.aLang; any other value leaves the designer
''' text. Its button closes and disposes the form, then brings frmTop to the front.
''' </summary>
Public Class frmMsgbox


    Private Sub frmMsgbox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If varaiables.aLang = "Heb" Then

            lbl1.Text = "סיסמתך היא"
            lbl2.Text = varaiables.adminPassword
            lbl3.Text = "שים לב: גרירת תמונות תתאפשר רק אחרי הפעלה מחדש של התוכנה"
            Button1.Text = "אישור"

        End If
        If varaiables.aLang = "Eng" Then

            lbl1.Text = "Your Password Is"
            lbl2.Text = varaiables.adminPassword
            lbl3.Text = "Be Aware: Dragging Pictures will work only after you restart the Application"
            Button1.Text = "OK"

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
        frmTop.BringToFront()
    End Sub

    Private Sub TableLayoutPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub
End Class
