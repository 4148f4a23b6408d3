' Checks the two masked date fields on the user details form and flashes the message label. When a
' date field loses focus, its mask state and text pass through shared fields to
' CheckDateValidation, and the outcome is folded into a per-field flag, the field colour and the
' status string u_StrDSize. RefreshView then runs. Painting reapplies the chosen colour scheme.
Partial Public Class FrmUserInf
    Inherits System.Windows.Forms.Form

    ' Creating  message timer.
    'Tick event monitor user details form messages.

    Private Sub TmrMessage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrMessage.Tick

        'Displaying  user details form messages .
        snia = snia + 1

        'Procedure to stop user details form messages.
        If snia >= 11 Then
            ' snia counts ticks. Once it reaches 11, control goes to tmrMessageStop, and because
            ' no colour branch below matches 11 or more, the label keeps the black set on tick 10.
            tmrMessageStop()
        End If
        ' The font is forced to Tahoma 9 bold, but a new Font is built only when the current name,
        ' size or style differs.
        If Not (lblMessage.Font.Name = "Tahoma" AndAlso lblMessage.Font.Size = 9 AndAlso lblMessage.Font.Style = FontStyle.Bold) Then lblMessage.Font = New Font("Tahoma", 9, FontStyle.Bold)
        ' Odd ticks 1 to 9 paint red and even ticks 2 to 10 paint black, so starting from snia 0
        ' gives five red-black flashes.
        If snia = 1 Then
            lblMessage.ForeColor = Color.Red
        End If
        If snia = 2 Then
            lblMessage.ForeColor = Color.Black
        End If
        If snia = 3 Then
            lblMessage.ForeColor = Color.Red
        End If
        If snia = 4 Then
            lblMessage.ForeColor = Color.Black
        End If
        If snia = 5 Then
            lblMessage.ForeColor = Color.Red
        End If
        If snia = 6 Then
            lblMessage.ForeColor = Color.Black
        End If
        If snia = 7 Then
            lblMessage.ForeColor = Color.Red
        End If
        If snia = 8 Then
            lblMessage.ForeColor = Color.Black
        End If
        If snia = 9 Then
            lblMessage.ForeColor = Color.Red
        End If
        If snia = 10 Then
            lblMessage.ForeColor = Color.Black
        End If

    End Sub
    Private Sub lblMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LblDiedAt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub lblBrit_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles lblBrit.Validating
        ' Nothing is checked while FormFocusUserInfShow is "ShowUserInfo". Nothing is checked
        ' either when the field holds only its mask literals with no digits typed.
        If FormFocusUserInfShow = "ShowUserInfo" Then Exit Sub
        If lblBrit.Text = "  /  /" Then Exit Sub
        ' CheckDateValidation's result is read back from lblYDateSyntaxOk and y_StrDSize.
        lblDateMask = lblBrit.MaskFull
        lblDateValidation = lblBrit.Text
        CheckDateValidation()

        ' Writes this field's code into position 2 of u_StrDSize and keeps positions 1, 3 and 4.
        ' For example, "1111" with code "4" becomes "1411".
        u_StrDSize = Mid(u_StrDSize, 1, 1) & y_StrDSize & Mid(u_StrDSize, 3, 2)

        If lblYDateSyntaxOk = True Then
            lblBritDateSyntaxOk = True
            lblBrit.BackColor = Color.White
            If y_StrDSize = "4" Then PartDMDateMessage()
            If y_StrDSize = "6" Then PartDDateMessage()

        Else
            ' A failed check turns the field yellow and clears its flag only when the code is "1".
            ' Other codes leave the colour and the flag as they were.
            If y_StrDSize = "1" Then
                lblBrit.BackColor = Color.Yellow
                WrongDateMessage()
                lblBritDateSyntaxOk = False
            End If
        End If
        ' e.Cancel is never set, so focus leaves the field even when the date is rejected.
        RefreshView()
    End Sub

    Private Sub lblBar_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles lblBar.Validating
        If FormFocusUserInfShow = "ShowUserInfo" Then Exit Sub
        If lblBar.Text = "  /  /" Then Exit Sub

        lblDateMask = lblBar.MaskFull
        lblDateValidation = lblBar.Text
        CheckDateValidation()

        ' Like lblBrit's update, but writes position 3. For example, "1111" with code "6" becomes
        ' "1161".
        u_StrDSize = Mid(u_StrDSize, 1, 2) & y_StrDSize & Mid(u_StrDSize, 4, 1)

        If lblYDateSyntaxOk = True Then
            lblBarDateSyntaxOk = True
            lblBar.BackColor = Color.White
            If y_StrDSize = "4" Then PartDMDateMessage()
            If y_StrDSize = "6" Then PartDDateMessage()

        Else
            If y_StrDSize = "1" Then
                lblBar.BackColor = Color.Yellow
                WrongDateMessage()
                lblBarDateSyntaxOk = False
            End If
        End If
        RefreshView()
    End Sub

    Private Sub lblDateHeb_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDateHeb.Validated

    End Sub

    Private Sub lblDateHeb_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles lblDateHeb.Validating

    End Sub

    Private Sub PnlError_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)


    End Sub

    Private Sub lblDateExample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblDateError1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblEngDateExample3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FrmUserInf_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' ColorSelectInt converts to Boolean, so any nonzero value reapplies the scheme on each
        ' paint, and zero keeps the designer colours.
        If ColorSelectInt Then setColor()
    End Sub
    ''' <summary>
    ''' High for the panels, Int for the buttons, Low for the top bar. The convert buttons keep the
    ''' Cyan/AliceBlue state colours that RefreshView gives them.
    ''' </summary>
    Private Sub setColor()
        TlpTop.BackColor = Color.FromArgb(ColorSelectIntHigh)
        PnlError.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpUp.BackColor = Color.FromArgb(ColorSelectIntLow)
        BtnHome.BackColor = Color.FromArgb(ColorSelectInt)
        BtnSaveOrEdit.BackColor = Color.FromArgb(ColorSelectInt)
        BtnEndInfo.BackColor = Color.FromArgb(ColorSelectInt)
        BunInfo1.BackColor = Color.FromArgb(ColorSelectInt)
        BunInfo2.BackColor = Color.FromArgb(ColorSelectInt)
        BunInfo3.BackColor = Color.FromArgb(ColorSelectInt)
    End Sub

    Private Sub TlpTop_PaddingChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TlpTop.PaddingChanged

    End Sub

    Private Sub TlpTop_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpTop.Paint

    End Sub
End Class
