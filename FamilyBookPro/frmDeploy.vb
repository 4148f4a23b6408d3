''' <summary>
''' Edits what a deployed copy of the program shows: two title lines, the user and credit texts, the
''' start picture and an optional numeric entry password. These values are stored in column 3 of
''' keyed rows in tbl_sys. On load the form pauses frmTop, applies the language texts and the shared
''' size, and on first use seeds the deploy values from the home-page values and adds a
''' UserDeploySet marker row; GetDeploySettings then fills the text boxes. Clicking any editable
''' field reveals the Update button, which saves a newly chosen picture through the loader dialog
''' before writing every field back. Status text passes through the shared msgStr to lblMessage, and
''' closing re-enables frmTop's timer.
''' </summary>
Public Class frmDeploy

    Private HomePageEdited As Boolean

    ''' <summary>
    ''' Reset to 0 each time messageOnDeploySet shows a message, just before the message timer
    ''' starts.
    ''' </summary>
    Private snia As Integer
    ''' <summary>
    ''' Set when a picture is chosen in the file dialog, so the next Update runs the picture save
    ''' first; cleared after that save.
    ''' </summary>
    Private picChanhed As Boolean
    ''' <summary>
    ''' Full path of the last picture picked in the dialog; copied into the shared picStartDeploy
    ''' when Update is pressed.
    ''' </summary>
    Private picStartfile As String

    ''' <summary>
    ''' Loads all of tbl_sys into table "sys" of the shared DataSet, and for each row whose key
    ''' (column 1) matches, seeds the deploy value in column 3 from the home-page value.
    ''' </summary>
    Private Sub CopyDeployFromHomePage()
        ' Opens the shared connection only when closed, but the end of the method closes it
        ' whatever its earlier state, so callers must not expect it to stay open.
        If con.State = ConnectionState.Closed Then con.Open()
        ' Empties every table in the shared DataSet so Fill does not append a second copy of the
        ' rows to "sys".
        ds.Clear()

        sql = "SELECT * FROM tbl_sys"
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")

        MaxRows = ds.Tables("sys").Rows.Count

        For i = 0 To MaxRows - 1
            ' For each known key, column 2 (column 4 for the English titles) is copied into column
            ' 3. Rows with other keys are left as they are.
            If ds.Tables("sys").Rows.Item(i).Item(1).ToString = "TitleTop" Then ds.Tables("sys").Rows.Item(i).Item(3) = ds.Tables("sys").Rows.Item(i).Item(If(aLang = "Heb", 2, 4))
            If ds.Tables("sys").Rows.Item(i).Item(1).ToString = "Title" Then ds.Tables("sys").Rows.Item(i).Item(3) = ds.Tables("sys").Rows.Item(i).Item(If(aLang = "Heb", 2, 4))
            If ds.Tables("sys").Rows.Item(i).Item(1).ToString = "PicStart" Then ds.Tables("sys").Rows.Item(i).Item(3) = ds.Tables("sys").Rows.Item(i).Item(2)
            If ds.Tables("sys").Rows.Item(i).Item(1).ToString = "UserDeploy" Then ds.Tables("sys").Rows.Item(i).Item(3) = ds.Tables("sys").Rows.Item(i).Item(2)
            If ds.Tables("sys").Rows.Item(i).Item(1).ToString = "CreditTop" Then ds.Tables("sys").Rows.Item(i).Item(3) = ds.Tables("sys").Rows.Item(i).Item(2)
            If ds.Tables("sys").Rows.Item(i).Item(1).ToString = "CreditDown" Then ds.Tables("sys").Rows.Item(i).Item(3) = ds.Tables("sys").Rows.Item(i).Item(2)

            ' The command builder derives the UPDATE command from the adapter's SELECT; Update
            ' runs on each pass, and rows left unchanged produce no command.
            Dim cbld As New OleDb.OleDbCommandBuilder(da)
            da.Update(ds, "sys")

        Next

        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Sizes the form from HReso. Height is kept between 650 and 900, width is 420/650 of the
    ''' height, and the form is centred vertically. Example: HReso 800 gives height 780, top 10 and
    ''' width 504. HReso 1080 gives height 900, top 90 and width 420*900/650 = 581.5, stored as 582.
    ''' HReso 600 gives height 650 and top -25.
    ''' </summary>
    Private Sub NewSize()

        Dim NHeight As Integer
        Dim NTop As Integer
        Dim NWidth As Integer

        If HReso < 650 Then
            NHeight = 650
            NTop = (HReso - NHeight) / 2
            NWidth = 420
        ElseIf HReso > 900 Then
            NHeight = 900
            NTop = (HReso - NHeight) / 2
            NWidth = 420 * NHeight / 650
        Else
            NHeight = HReso * 78 / 80
            NTop = HReso * 1 / 80
            NWidth = 420 * NHeight / 650
        End If

        Me.Height = NHeight
        Me.Top = NTop
        Me.Width = NWidth

    End Sub


    ''' <summary>
    ''' Order matters: frmTop is stopped first and the language texts are set next. Seeding happens
    ''' before GetDeploySettings so that the read sees the seeded values on first use.
    ''' </summary>
    Private Sub frmDeploy_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        frmTop.StopAllFrmTopAction()
        setFormLang()

        Me.Height = hSize
        Me.Top = tSize
        Me.Width = wSize
        Me.Left = lSize



        ' CheckIfDeployIsSet sets UserDeployNotSetYet; the marker row added below makes later
        ' opens skip the seeding.
        CheckIfDeployIsSet()
        If UserDeployNotSetYet Then

            CopyDeployFromHomePage()
            UserDeploySetCheck()

            UserDeployNotSetYet = False
        End If


        GetDeploySettings()

        txtWellcome1.Text = lblWelcomeStr
        txtWellcome2.Text = lblWelcome2Str

        txtDeployUser.Text = lblDeployUserStr
        txtUserCredit.Text = lblDeployUserCreditStr
        txtUserCredit2.Text = lblDeployUserCredit2Str

        ' findIfFileExist reads this shared path and reports through findIfFileExistBoolean.
        findIfFileExistStr = FBFileLocation & "\FBData\" & picStartDeploy
        findIfFileExist()


        If findIfFileExistBoolean Then

            ' On Windows the directory separator is "\" itself, so the path is used unchanged.
            PictureBox1.ImageLocation = findIfFileExistStr.Replace("\", IO.Path.DirectorySeparatorChar)
        Else
            If aLang = "Heb" Then msgStr = "תמונת דף הבית לא נמצאה"
            If aLang = "Eng" Then msgStr = "Home Page Picture Is Missing"
            messageOnDeploySet()
        End If

        ' Setting Checked raises CheckedChanged, which calls ShowPasswordInfo too, so the panel is
        ' shown twice with the same result.
        If userPasswordMust = 1 Then
            ChkPasswordMust.Checked = True
            ShowPasswordInfo()
        Else
            HidePasswordInfo()
        End If

    End Sub

    Private Sub ShowPasswordInfo()
        ' Shows a placeholder, not the stored password; UpdateDeployInfo treats this exact text as
        ' "password unchanged".
        txtUserPassword.Text = "****"
        txtUserPassword.Visible = True
        lblUserPassword.Visible = True
        BtnUserPasswordShow.Visible = True
    End Sub
    ''' <summary>
    ''' Also unchecks the box, so calling it from Load leaves the checkbox matching a password flag
    ''' that is not 1.
    ''' </summary>
    Private Sub HidePasswordInfo()
        ChkPasswordMust.Checked = False
        txtUserPassword.Visible = False
        lblUserPassword.Visible = False
        BtnUserPasswordShow.Visible = False
    End Sub

    ''' <summary>
    ''' Shows whatever msgStr holds at the moment of the call, so msgStr must be set first.
    ''' </summary>
    Private Sub messageOnDeploySet()
        snia = 0
        lblMessage.Text = msgStr
        TmrMessage.Enabled = True
    End Sub

    ''' <summary>
    ''' Only "Heb" and "Eng" are handled; any other aLang leaves the designer texts in place.
    ''' </summary>
    Private Sub setFormLang()
        If aLang = "Heb" Then
            Me.Text = "פרטי הפצה התוכנה"

            BtnHome.Text = "בית"
            LblWellcome.Text = "נוסח של כותרת עליונה"
            lblPicStart.Text = "תמונה שתוצג בהתחלה"
            lblCredit.Text = "נוסח קרידיט למקים האילן ופרטי התקשרות"

            BtnSaveOrEdit.Text = "עדכן"
            BtnChooseStartupFam.Text = "חפש"
            lblUserPassword.Text = "קבע סיסמת כניסה להפצה"
            BtnUserPasswordShow.Text = "הצג סיסמא"

            lblDeployText0.Text = "יש להעתיק או לצרוב את הקבצים הבאים"
            lblDeployText1.Text = "לחץ להצגת הקובץ AUTORUN.INF"
            lblDeployText2.Text = "לחץ להצגת הקובץ FamilyBookStart.exe"
            lblDeployText3.Text = "לחץ להצגת ספריית FBFiles"

            ChkPasswordMust.Text = "חייב סיסמא"
            lblStartPic.Text = "תמונת מסך פתיחה"
        End If

        If aLang = "Eng" Then
            Me.Text = "Deploy Information"

            BtnHome.Text = "Home"
            LblWellcome.Text = "Upper Title Text"
            lblPicStart.Text = "Start Page Picture"
            lblCredit.Text = "Credit and Contact information"

            BtnSaveOrEdit.Text = "Update"
            BtnChooseStartupFam.Text = "Search"
            lblUserPassword.Text = "Set Password for Deploy"
            BtnUserPasswordShow.Text = "Show Password"

            lblDeployText0.Text = "Copy or Burn Those Files"
            lblDeployText1.Text = "Press to see AUTORUN.INF File"
            lblDeployText2.Text = "Press to see FamilyBookStart.exe File"
            lblDeployText3.Text = "Press to see FBFiles Folder"

            ChkPasswordMust.Text = "Password"
            lblStartPic.Text = "Application Start Picture"
        End If
    End Sub

    Private Sub txtWellcome1_Click(sender As Object, e As System.EventArgs) Handles txtWellcome1.Click
        ShowUpdate()

    End Sub

    Private Sub txtWellcome1_TextChanged(sender As Object, e As System.EventArgs) Handles txtWellcome1.TextChanged

    End Sub

    ''' <summary>
    ''' Every clickable field calls this, so the Update button appears on the first click into a
    ''' field, before any edit.
    ''' </summary>
    Private Sub ShowUpdate()
        BtnSaveOrEdit.Visible = True
    End Sub

    Private Sub txtWellcome2_Click(sender As Object, e As System.EventArgs) Handles txtWellcome2.Click
        ShowUpdate()

    End Sub

    Private Sub txtWellcome2_TextChanged(sender As Object, e As System.EventArgs) Handles txtWellcome2.TextChanged

    End Sub

    Private Sub txtDeployUser_Click(sender As Object, e As System.EventArgs) Handles txtDeployUser.Click
        ShowUpdate()

    End Sub

    Private Sub txtDeployUser_TextChanged(sender As Object, e As System.EventArgs) Handles txtDeployUser.TextChanged

    End Sub

    Private Sub txtUserCredit_Click(sender As Object, e As System.EventArgs) Handles txtUserCredit.Click
        ShowUpdate()

    End Sub

    Private Sub txtUserCredit_TextChanged(sender As Object, e As System.EventArgs) Handles txtUserCredit.TextChanged

    End Sub

    Private Sub txtUserCredit2_Click(sender As Object, e As System.EventArgs) Handles txtUserCredit2.Click
        ShowUpdate()

    End Sub

    Private Sub txtUserCredit2_TextChanged(sender As Object, e As System.EventArgs) Handles txtUserCredit2.TextChanged

    End Sub

    Private Sub txtUserPassword_Click(sender As Object, e As System.EventArgs) Handles txtUserPassword.Click
        ShowUpdate()

    End Sub

    ''' <summary>
    ''' After each key release the whole text is checked and cleared if it is not numeric. Example:
    ''' pressing 5 while the box shows "****" gives "****5", which is cleared to "". The hint
    ''' message is shown on every key release, valid or not.
    ''' </summary>
    Private Sub txtUserPassword_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtUserPassword.KeyUp
        checkString = txtUserPassword.Text
        checkNumbersOnly()
        txtUserPassword.Text = checkString

        If aLang = "Heb" Then msgStr = "לסיסמא יש לקבוע רק מספרים"
        If aLang = "Eng" Then msgStr = "Password with Numbers Only"

        messageOnDeploySet()
    End Sub

    Private Sub txtUserPassword_TextChanged(sender As Object, e As System.EventArgs) Handles txtUserPassword.TextChanged

    End Sub

    ''' <summary>
    ''' Works on the shared checkString. IsNumeric also accepts forms such as "-3" or "1.5", so
    ''' those pass, while an empty string fails and stays "".
    ''' </summary>
    Sub checkNumbersOnly()
        If Not IsNumeric(checkString) Then checkString = ""
    End Sub

    ''' <summary>
    ''' Cancel leaves the picture and picChanhed untouched. If several files come back, the last one
    ''' wins.
    ''' </summary>
    Private Sub BtnChooseStartupFam_Click(sender As System.Object, e As System.EventArgs) Handles BtnChooseStartupFam.Click
        With OpnFiles
            .Filter = "Image Files(*.bmp;*.png;*.jpeg;*.gif)|*.bmp;*.png;*.gif;*.jpeg;*.jpg;"
            .Title = "Select Image Files"
        End With

        Dim strFileName As String
        Dim result As DialogResult

        result = OpnFiles.ShowDialog()

        If result = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        For Each strFileName In OpnFiles.FileNames
            picStartfile = strFileName
            picChanhed = True

            ' Previews the chosen file straight from its original location; the copy into the
            ' deploy files happens only on Update.
            PictureBox1.ImageLocation = strFileName
        Next
        ShowUpdate()
    End Sub

    Private Sub BtnHome_Click(sender As Object, e As System.EventArgs) Handles BtnHome.Click
        CloseMe()
    End Sub
    ''' <summary>
    ''' frmTop's timer is re-enabled before this form closes, undoing StopAllFrmTopAction from Load.
    ''' </summary>
    Private Sub CloseMe()

        frmTop.TmrActionEnable()

        Me.Close()
        Me.Dispose()
        frmTop.BringToFront()

    End Sub
    ''' <summary>
    ''' Replaces the placeholder with the stored password in plain text, so a later Update writes
    ''' that same value back.
    ''' </summary>
    Private Sub BtnUserPasswordShow_Click(sender As System.Object, e As System.EventArgs) Handles BtnUserPasswordShow.Click
        txtUserPassword.Text = userPassword
    End Sub

    ''' <summary>
    ''' Modal, so the caller waits until the loader finishes. Right-to-left is used for Hebrew, or
    ''' for English when aLangRtl is set.
    ''' </summary>
    Private Sub frmLoaderShow()
        With loader
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No
            End If

            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' The picture is handled first. FormFocusAddPics tells the loader which job to run, and
    ''' picStartDeploy is set before it runs. UpdateDeployInfo then writes whatever picStartDeploy
    ''' holds after the loader returns.
    ''' </summary>
    Private Sub BtnSaveOrEdit_Click(sender As System.Object, e As System.EventArgs) Handles BtnSaveOrEdit.Click

        If picChanhed Then

            FormFocusAddPics = "SavefrmTopAddPicDeploy"
            picStartDeploy = picStartfile
            frmLoaderShow()
            picChanhed = False

        End If


        UpdateDeployInfo()
        If aLang = "Heb" Then msgStr = "הנתונים נשמרו"
        If aLang = "Eng" Then msgStr = "Data Saved"
        messageOnDeploySet()
        BtnSaveOrEdit.Visible = False

    End Sub

    ''' <summary>
    ''' Adds a row whose sysName is "UserDeploySet", leaving its other columns at their defaults.
    ''' The bracket quotes let the builder's generated INSERT use column names that could clash with
    ''' SQL words.
    ''' </summary>
    Private Sub UserDeploySetCheck()

        If con.State = ConnectionState.Closed Then con.Open()

        Dim cb As OleDb.OleDbCommandBuilder

        ' SQL String
        Dim sqlString1 As String = "select * from tbl_sys;"

        ' Create OleDb Command Object
        Dim cmd1 As New OleDb.OleDbCommand()
        With cmd1
            .CommandType = CommandType.Text
            .Connection = con
            .CommandText = sqlString1
        End With


        ' Create OleDb Data Adapter
        da = New OleDb.OleDbDataAdapter(cmd1)
        da.SelectCommand = cmd1

        ' Create OleDb Command Builder
        cb = New OleDb.OleDbCommandBuilder(da)
        cb.QuotePrefix = "["
        cb.QuoteSuffix = "]"

        ' The DataSet is not cleared here. Rows that Fill brings in are unchanged, so Update
        ' writes only the one added row.
        da.Fill(ds, "sys")


        ' Create & add new row
        Dim row1 As DataRow
        row1 = ds.Tables("sys").NewRow
        ds.Tables("sys").Rows.Add(row1)

        row1("sysName") = "UserDeploySet"

        da.Update(ds, "sys")

        If con.State = ConnectionState.Open Then con.Close()
    End Sub

    ''' <summary>
    ''' Writes each form field into column 3 of its keyed row and saves after every row.
    ''' </summary>
    Private Sub UpdateDeployInfo()

        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()

        sql = "SELECT * FROM tbl_sys"
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")

        MaxRows = ds.Tables("sys").Rows.Count

        For i = 0 To MaxRows - 1
            If ds.Tables("sys").Rows.Item(i).Item(1).ToString = "TitleTop" Then ds.Tables("sys").Rows.Item(i).Item(3) = txtWellcome1.Text
            If ds.Tables("sys").Rows.Item(i).Item(1).ToString = "Title" Then ds.Tables("sys").Rows.Item(i).Item(3) = txtWellcome2.Text
            If ds.Tables("sys").Rows.Item(i).Item(1).ToString = "PicStart" Then ds.Tables("sys").Rows.Item(i).Item(3) = picStartDeploy
            If ds.Tables("sys").Rows.Item(i).Item(1).ToString = "UserDeploy" Then ds.Tables("sys").Rows.Item(i).Item(3) = txtDeployUser.Text
            If ds.Tables("sys").Rows.Item(i).Item(1).ToString = "CreditTop" Then ds.Tables("sys").Rows.Item(i).Item(3) = txtUserCredit.Text
            If ds.Tables("sys").Rows.Item(i).Item(1).ToString = "CreditDown" Then ds.Tables("sys").Rows.Item(i).Item(3) = txtUserCredit2.Text
            ' The Password row keeps the password in column 7 and the must-enter flag in column 3.
            ' Column 7 is written only when the box no longer shows "****". Example: a box cleared
            ' by the numeric check writes "" as the password.
            If ds.Tables("sys").Rows.Item(i).Item(1).ToString = "Password" Then
                If txtUserPassword.Text = "****" Then
                Else
                    ds.Tables("sys").Rows.Item(i).Item(7) = txtUserPassword.Text
                End If
                ' The flag is stored as the text "1" or "0"; Load compares userPasswordMust with
                ' 1.
                If ChkPasswordMust.Checked Then
                    ds.Tables("sys").Rows.Item(i).Item(3) = "1"
                Else
                    ds.Tables("sys").Rows.Item(i).Item(3) = "0"
                End If
            End If

            ' Same quoting as in UserDeploySetCheck, so the generated UPDATE names columns in
            ' brackets.
            Dim cbld As New OleDb.OleDbCommandBuilder(da)
            cbld.QuotePrefix = "["
            cbld.QuoteSuffix = "]"
            da.Update(ds, "sys")

        Next

        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    Private Sub lblDeployText3_Click(sender As System.Object, e As System.EventArgs) Handles lblDeployText2.Click

    End Sub
    Private Sub lblDeployText4_Click(sender As System.Object, e As System.EventArgs) Handles lblDeployText3.Click

    End Sub

    ''' <summary>
    ''' Opens Explorer at ShellPath(AppPath). WaitForExit holds this handler until that Explorer
    ''' process ends, and only then is the Process object released.
    ''' </summary>
    Private Sub BtnInfFile_Click(sender As System.Object, e As System.EventArgs) Handles BtnInfFile.Click
        Dim prs_start As New Process()
        prs_start.StartInfo.FileName = "explorer.exe"

        prs_start.StartInfo.Arguments = ShellPath(AppPath)

        prs_start.Start()

        If Not prs_start.HasExited = True Then
            prs_start.WaitForExit()
        End If

        prs_start.Close()
        prs_start.Dispose()

    End Sub

    ''' <summary>
    ''' Keeps the password controls in step with the box whether the user or code changes it.
    ''' </summary>
    Private Sub ChkPasswordMust_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkPasswordMust.CheckedChanged
        If ChkPasswordMust.Checked Then
            ShowPasswordInfo()
        Else
            HidePasswordInfo()
        End If
    End Sub

    Private Sub TlpTop_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles TlpTop.Paint

    End Sub

    Private Sub TmrMessage_Tick(sender As System.Object, e As System.EventArgs) Handles TmrMessage.Tick


    End Sub

    Private Sub lblMessage_Click(sender As System.Object, e As System.EventArgs) Handles lblMessage.Click

    End Sub

    ''' <summary>
    ''' Toggling the password requirement counts as an edit, so the Update button appears.
    ''' </summary>
    Private Sub ChkPasswordMust_Click(sender As System.Object, e As System.EventArgs) Handles ChkPasswordMust.Click
        ShowUpdate()

    End Sub

    Private Sub LblWellcome_Click(sender As System.Object, e As System.EventArgs) Handles LblWellcome.Click

    End Sub

    ''' <summary>
    ''' A ColorSelectInt of 0 means no colour theme is chosen, and the designer colours stay.
    ''' Otherwise the colours are reapplied on every paint.
    ''' </summary>
    Private Sub frmDeploy_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If ColorSelectInt = 0 Then Exit Sub
        setColor()
    End Sub

    ''' <summary>
    ''' Each integer is read as a packed 32-bit ARGB value, so its top byte sets the alpha. Buttons
    ''' use the main shade, TlpTop the high shade and TlpUpper the low shade.
    ''' </summary>
    Private Sub setColor()

        BtnHome.BackColor = Color.FromArgb(ColorSelectInt)
        BtnSaveOrEdit.BackColor = Color.FromArgb(ColorSelectInt)
        BtnChooseStartupFam.BackColor = Color.FromArgb(ColorSelectInt)
        BtnUserPasswordShow.BackColor = Color.FromArgb(ColorSelectInt)

        TlpTop.BackColor = Color.FromArgb(ColorSelectIntHigh)

        BtnInfFile.BackColor = Color.FromArgb(ColorSelectInt)
        BtnFiles.BackColor = Color.FromArgb(ColorSelectInt)
        BtnStart.BackColor = Color.FromArgb(ColorSelectInt)

        TlpUpper.BackColor = Color.FromArgb(ColorSelectIntLow)

    End Sub

    ''' <summary>
    ''' Same Explorer launch as BtnInfFile, also opened at AppPath.
    ''' </summary>
    Private Sub BtnStart_Click(sender As System.Object, e As System.EventArgs) Handles BtnStart.Click
        Dim prs_start As New Process()
        prs_start.StartInfo.FileName = "explorer.exe"

        prs_start.StartInfo.Arguments = ShellPath(AppPath)

        prs_start.Start()

        If Not prs_start.HasExited = True Then
            prs_start.WaitForExit()
        End If

        prs_start.Close()
        prs_start.Dispose()

    End Sub

    ''' <summary>
    ''' Opens Explorer at FBFileLocation rather than AppPath; otherwise it works as BtnInfFile does.
    ''' </summary>
    Private Sub BtnFiles_Click(sender As System.Object, e As System.EventArgs) Handles BtnFiles.Click
        Dim prs_start As New Process()
        prs_start.StartInfo.FileName = "explorer.exe"

        prs_start.StartInfo.Arguments = ShellPath(FBFileLocation)

        prs_start.Start()

        If Not prs_start.HasExited = True Then
            prs_start.WaitForExit()
        End If

        prs_start.Close()
        prs_start.Dispose()
    End Sub
End Class
