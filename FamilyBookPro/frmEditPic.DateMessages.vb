' Shows short Hebrew or English notices about incomplete or invalid dates in LblMessage and
' re-applies the chosen theme colours whenever the form paints. Each message routine sets the
' text, enables TmrMessage and resets snia to zero, so every new notice restarts from the same
' state. The Paint handler calls setColor, which gives three shades to the header, the buttons and
' the upper panel.
Partial Public Class frmEditPic
    Inherits System.Windows.Forms.Form

    Private Sub WrongDateMessage()
        ' Only "Heb" and "Eng" set text; for any other aLang the previous text stays, but the
        ' timer still starts.
        If aLang = "Heb" Then
            LblMessage.Text = "תאריך לא נכון. התאריך לא יישמר"
        End If
        If aLang = "Eng" Then
            LblMessage.Text = "Date is Incorrect. Date will not Save"
        End If
        TmrMessage.Enabled = True
        snia = 0
    End Sub

    Private Sub PartDMDateMessage()
        If aLang = "Heb" Then
            LblMessage.Text = "תאריך חסר = רק שנה"
        End If
        If aLang = "Eng" Then
            LblMessage.Text = "Only Year Date"
        End If
        TmrMessage.Enabled = True
        snia = 0
    End Sub

    Private Sub PartDDateMessage()
        If aLang = "Heb" Then
            LblMessage.Text = "תאריך חסר = רק חודש ושנה"
        End If
        If aLang = "Eng" Then
            LblMessage.Text = "Only month Year Date"
        End If
        TmrMessage.Enabled = True
        snia = 0
    End Sub

    Private Sub TlpPic_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpPic.Paint

    End Sub

    Private Sub frmEditPic_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Comparing with Nothing treats a numeric zero as unset, so a zero colour value skips
        ' recolouring.
        If ColorSelectInt <> Nothing Then
            setColor()
        End If
    End Sub

    Private Sub setColor()

        ' FromArgb reads a packed 32-bit ARGB value, so &HFF0000FF gives opaque blue, while a zero
        ' alpha byte gives a transparent colour.
        tlpTop.BackColor = Color.FromArgb(ColorSelectIntHigh)
        BtnHome.BackColor = Color.FromArgb(ColorSelectInt)
        BtnDel.BackColor = Color.FromArgb(ColorSelectInt)
        BtnDelSure.BackColor = Color.FromArgb(ColorSelectInt)
        BtnAddPic.BackColor = Color.FromArgb(ColorSelectInt)
        BtnEditPic.BackColor = Color.FromArgb(ColorSelectInt)
        BtnSubbjects.BackColor = Color.FromArgb(ColorSelectInt)
        BtnSave.BackColor = Color.FromArgb(ColorSelectInt)
        BtnReset.BackColor = Color.FromArgb(ColorSelectInt)
        TlpUp.BackColor = Color.FromArgb(ColorSelectIntLow)

    End Sub

End Class
