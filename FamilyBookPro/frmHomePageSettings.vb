' Edits the start-page settings: the title texts, the deploy-user text, the two credit texts and
' the start picture. The load handler copies these from shared globals into the controls. Clicking
' any text box, or choosing a picture, reveals the update button. Pressing it runs the loader
' dialog if a new picture was picked, then CheckIfDeployIsSet, then SaveChanges, which writes the
' values into matching tbl_sys rows. Status messages pass through the shared msgStr into a label
' that a timer blinks and then clears. frmTop's actions are stopped while the form is open and
' restarted by CloseMe.
Imports OleDb

Public Class frmHomePageSettings

    Private HomePageEdited As Boolean
    ''' <summary>
    ''' Counts ticks of TmrMessage. It is reset to 0 for each new message so the blink sequence
    ''' starts over.
    ''' </summary>
    Private snia As Integer
    ''' <summary>
    ''' Set when a file is picked and cleared once the loader dialog has run. It decides whether
    ''' saving goes through the loader.
    ''' </summary>
    Private picChanhed As Boolean
    ''' <summary>
    ''' Full path of the most recently picked file, copied into picStart on save.
    ''' </summary>
    Private picStartfile As String

    Private Sub BtnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHome.Click
        CloseMe()
    End Sub

    ' close form
    Private Sub CloseMe()
        ' Restarts the frmTop actions that the load handler stopped, so the main form resumes when
        ' this one closes.
        frmTop.TmrActionEnable()
        Me.Close()
        Me.Dispose()
        frmTop.BringToFront()
    End Sub


    Private Sub TlpTop_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpTop.Paint

    End Sub

    ' set form language
    Private Sub setFormLang()
        ' Only "Heb" and "Eng" are handled; any other aLang value leaves the designer texts in
        ' place.
        If aLang = "Heb" Then
            Me.Text = "הגדרות דף התחלה"
            BtnHome.Text = "בית"
            LblWellcome.Text = "נוסח של כותרת עליונה"
            lblPicStart.Text = "תמונה שתוצג בהתחלה"
            lblCredit.Text = "נוסח קרידיט למקים האילן ופרטי התקשרות"
            BtnSaveOrEdit.Text = "עדכן"
            BtnChooseStartupFam.Text = "החלף"

            LblWellcome.Text = "נוסח של כותרת עליונה"
            lblPicShow.Text = "תמונת בדף הבית"
        End If
        If aLang = "Eng" Then
            Me.Text = "Start Page Settings"
            BtnHome.Text = "Home"
            lblPicStart.Text = "Start Page Picture"
            lblCredit.Text = "Credit and Contact information"
            BtnSaveOrEdit.Text = "Update"
            BtnChooseStartupFam.Text = "Change"

            LblWellcome.Text = "Upper Title Text"
            lblPicShow.Text = "Home Page Picture"
        End If
    End Sub

    Private Sub frmHomePageSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Paired with frmTop.TmrActionEnable in CloseMe.
        frmTop.StopAllFrmTopAction()

        setFormLang()
        ' Runs before the globals below are read into the text boxes.
        GetHomePageSettings()

        ' Titles come from the Hebrew or the English globals; any aLang other than "Heb" gets the
        ' English ones. The deploy and credit texts have a single version for both languages.
        If aLang = "Heb" Then
            txtWellcome1.Text = lblWelcomeStr
            txtWellcome2.Text = lblWelcome2Str
        Else
            txtWellcome1.Text = lblWelcomeStrEng
            txtWellcome2.Text = lblWelcome2StrEng
        End If

        txtDeployUser.Text = lblDeployUserStr
        txtUserCredit.Text = lblDeployUserCreditStr
        txtUserCredit2.Text = lblDeployUserCredit2Str

        ' The FBLogo.JPG fallback is written back into the global picStart, so a later save stores
        ' it in the PicStart row.
        If picStart = "" Then picStart = "FBLogo.JPG"
        ' findIfFileExist takes its input from findIfFileExistStr and reports through
        ' findIfFileExistBoolean, so these steps must stay in this order.
        findIfFileExistStr = FBFileLocation & "\FBData\" & picStart
        findIfFileExist()
        If findIfFileExistBoolean = True Then
            ' Backslashes become the platform directory separator; on Windows the path is
            ' unchanged.
            PictureBox1.ImageLocation = findIfFileExistStr.Replace("\", IO.Path.DirectorySeparatorChar)
        Else
            If aLang = "Heb" Then
                msgStr = "תמונת דף כניסה לא נמצאה"
            End If
            If aLang = "Eng" Then
                msgStr = "Start Page Picture Is Missing"
            End If
            messageOnHomeSet()
        End If


    End Sub

    'save or update
    Private Sub BtnSaveOrEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveOrEdit.Click

        ' FormFocusAddPics and picStart are set before the modal loader opens, so they must stay
        ' ahead of ShowDialog.
        If picChanhed = True Then
            FormFocusAddPics = "SavefrmTopAddPicHomePage"

            picStart = picStartfile
            Dim ld As loader
            ld = loader
            ' Right-to-left layout for Hebrew, or for English when aLangRtl is set.
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                ld.RightToLeft = RightToLeft.Yes
            Else
                ld.RightToLeft = RightToLeft.No
            End If

            ld.ShowDialog()
            ld = Nothing
            ' Cleared so that a later save without a new pick skips the loader.
            picChanhed = False
        End If

        ' The button stays hidden until the next ShowUpdate. CheckIfDeployIsSet runs before
        ' SaveChanges, which reads UserDeployNotSetYet to decide whether column 3 is also written.
        BtnSaveOrEdit.Visible = False
        CheckIfDeployIsSet()


        SaveChanges()

        If aLang = "Heb" Then
            msgStr = "הנתונים נשמרו"
        End If
        If aLang = "Eng" Then
            msgStr = "Data Saved"
        End If
        messageOnHomeSet()

    End Sub

    ' show message to user
    Private Sub messageOnHomeSet()
        ' Restarts the blink from the beginning, even if an earlier message is still showing.
        snia = 0

        lblMessage.Text = msgStr
        TmrMessage.Enabled = True
    End Sub

    ' save changes
    Private Sub SaveChanges()


        ' Opened only when closed, and closed again after the loop.
        If con.State = ConnectionState.Closed Then con.Open()

        ' Empties the shared dataset so that "sys" holds only the rows from this read.
        ds.Clear()
        sql = "SELECT * FROM tbl_sys"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")

        MaxRows = ds.Tables("sys").Rows.Count

        ' Each row is matched on column 1 as a key. Column 2 takes the edited value (column 4 the
        ' English titles), and column 3 is written too only while UserDeployNotSetYet is true.
        ' Rows with other keys are left as read, and a missing key row is never inserted.
        For X As Integer = 0 To MaxRows - 1

            If ds.Tables("sys").Rows(X).Item(1).ToString = "TitleTop" Then
                ' For example, in Hebrew the TitleTop row gets txtWellcome1 in column 2; under
                ' "Eng" or any other aLang it goes to column 4. The other keys always use column
                ' 2.
                ds.Tables("sys").Rows(X).Item(If(aLang = "Heb", 2, 4)) = txtWellcome1.Text
                If UserDeployNotSetYet Then ds.Tables("sys").Rows(X).Item(3) = txtWellcome1.Text
            End If

            If ds.Tables("sys").Rows(X).Item(1).ToString = "Title" Then
                ds.Tables("sys").Rows(X).Item(If(aLang = "Heb", 2, 4)) = txtWellcome2.Text
                If UserDeployNotSetYet Then ds.Tables("sys").Rows(X).Item(3) = txtWellcome2.Text
            End If

            If ds.Tables("sys").Rows(X).Item(1).ToString = "PicStart" Then
                ds.Tables("sys").Rows(X).Item(2) = picStart
                If UserDeployNotSetYet Then ds.Tables("sys").Rows(X).Item(3) = picStart
            End If


            If ds.Tables("sys").Rows(X).Item(1).ToString = "UserDeploy" Then
                ds.Tables("sys").Rows(X).Item(2) = txtDeployUser.Text
                If UserDeployNotSetYet Then ds.Tables("sys").Rows(X).Item(3) = txtDeployUser.Text
            End If

            If ds.Tables("sys").Rows(X).Item(1).ToString = "CreditTop" Then
                ds.Tables("sys").Rows(X).Item(2) = txtUserCredit.Text
                If UserDeployNotSetYet Then ds.Tables("sys").Rows(X).Item(3) = txtUserCredit.Text
            End If

            If ds.Tables("sys").Rows(X).Item(1).ToString = "CreditDown" Then
                ds.Tables("sys").Rows(X).Item(2) = txtUserCredit2.Text
                If UserDeployNotSetYet Then ds.Tables("sys").Rows(X).Item(3) = txtUserCredit2.Text
            End If

            ' The builder derives the update command from the SELECT. Update then sends every row
            ' changed so far, so each later pass sends only the rows edited since the previous
            ' pass.
            Dim cb As New OleDb.OleDbCommandBuilder(da)

            da.Update(ds, "sys")

        Next X

        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    Private Sub txtWellcome1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWellcome1.Click
        ShowUpdate()
    End Sub

    Private Sub txtWellcome1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWellcome1.TextChanged

    End Sub

    ' Show Update Command
    Private Sub ShowUpdate()
        ' Triggered by clicks on the text boxes and by choosing a picture.
        BtnSaveOrEdit.Visible = True
    End Sub

    Private Sub txtWellcome2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWellcome2.Click
        ShowUpdate()
    End Sub

    Private Sub txtWellcome2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWellcome2.TextChanged

    End Sub


    Private Sub txtDeployUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeployUser.Click
        ShowUpdate()
    End Sub

    Private Sub txtDeployUser_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeployUser.TextChanged

    End Sub


    Private Sub txtUserCredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserCredit.Click
        ShowUpdate()
    End Sub

    Private Sub txtUserCredit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserCredit.TextChanged

    End Sub

    Private Sub txtUserCredit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserCredit2.Click
        ShowUpdate()
    End Sub

    Private Sub txtUserCredit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserCredit2.TextChanged

    End Sub


    ''' <summary>
    ''' Clears the label, resets the counter and stops the timer, ending the message cycle.
    ''' </summary>
    Private Sub tmrMessageStop()
        lblMessage.Text = ""
        snia = 0
        TmrMessage.Enabled = False
    End Sub
    ' set if msseg to user is shown according to defined timer
    Private Sub TmrMessage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrMessage.Tick
        ' Odd counts turn the text red and even counts black, so ticks 1 to 10 blink it five
        ' times. On tick 11 the message is cleared and the timer stops.
        snia = snia + 1
        If snia >= 11 Then tmrMessageStop()
        lblMessage.Font = New Font("Tahoma", 9, FontStyle.Bold)
        If snia = 1 Then lblMessage.ForeColor = Color.Red
        If snia = 2 Then lblMessage.ForeColor = Color.Black
        If snia = 3 Then lblMessage.ForeColor = Color.Red
        If snia = 4 Then lblMessage.ForeColor = Color.Black
        If snia = 5 Then lblMessage.ForeColor = Color.Red
        If snia = 6 Then lblMessage.ForeColor = Color.Black
        If snia = 7 Then lblMessage.ForeColor = Color.Red
        If snia = 8 Then lblMessage.ForeColor = Color.Black
        If snia = 9 Then lblMessage.ForeColor = Color.Red
        If snia = 10 Then lblMessage.ForeColor = Color.Black
    End Sub

    'choose picture for start
    Private Sub BtnChooseStartupFam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChooseStartupFam.Click

        With OpnFiles
            .Filter = "Image Files(*.bmp;*.png;*.jpeg;*.gif)|*.bmp;*.png;*.gif;*.jpeg;*.jpg;"
            .Title = "Select Image Files"
        End With

        Dim Result As DialogResult = OpnFiles.ShowDialog()
        ' Cancel leaves picStartfile, picChanhed and the preview unchanged.
        If Result = DialogResult.Cancel Then
            Exit Sub
        End If
        Dim Filename As String
        ' If several names come back, the last one is kept in picStartfile and shown in the
        ' preview.
        For Each Filename In OpnFiles.FileNames
            picStartfile = Filename
            picChanhed = True

            ' Preview only; nothing is stored until the update button is pressed.
            PictureBox1.ImageLocation = Filename
        Next
        ShowUpdate()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub lblMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMessage.Click

    End Sub

    Private Sub OpnFiles_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpnFiles.FileOk

    End Sub


    Private Sub frmHomePageSettings_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' A zero ColorSelectInt keeps the designer colors; otherwise the theme is reapplied on
        ' every paint.
        If ColorSelectInt = 0 Then Exit Sub
        setColor()
    End Sub

    'set form color
    Private Sub setColor()
        ' Three ARGB shades: the high one for the top panel, the base one for the buttons, the low
        ' one for the upper panel.
        TlpTop.BackColor = Color.FromArgb(ColorSelectIntHigh)
        BtnSaveOrEdit.BackColor = Color.FromArgb(ColorSelectInt)
        BtnChooseStartupFam.BackColor = Color.FromArgb(ColorSelectInt)

        BtnHome.BackColor = Color.FromArgb(ColorSelectInt)

        TlpUpper.BackColor = Color.FromArgb(ColorSelectIntLow)
    End Sub

End Class
