' Fills the start-page labels, picture and window title from string fields that depend on the
' application edition and the interface language, and also holds helpers that rewrite a date
' column in the family table and copy per-user arrays into mapped columns. ShowAppInfo hands the
' path to check through the shared findIfFileExistStr field, calls findIfFileExist, and then reads
' the answer from findIfFileExistBoolean. Missing-picture warnings go out through msgStr and
' messageOnTop.
Imports System.Data
Imports OleDb

Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

        'Family Variables

    Private Sub ShowAppInfo()

        lblAbout3.Text = lblAppStr
        lblAbout3Top.Text = lblAppStr
        lblVerNumberShow.Text = verStr
        lblDeployDateShow.Text = verDate
        lblVerNumberShowTop.Text = lblVerNumberShow.Text
        lblDeployDateShowTop.Text = lblDeployDateShow.Text

        Me.Text = lblAppStr
        ' Called after the title is set and before the edition branches, so the fields those
        ' branches read come after this call.
        GetHomePageSettings()

        If lblAppStr = "FamilyBookPro" Then

            If aLang = "Heb" Then lblLicense.Text = lblLicenseStrHeb
            If aLang = "Eng" Then lblLicense.Text = lblLicenseStrEng

            If aLang = "Heb" Then lblLicStr.Text = lblLicenseStrHeb
            If aLang = "Eng" Then lblLicStr.Text = lblLicenseStrEng

            ' Welcome labels keep their current text when both welcome strings for the active
            ' language are empty.
            If (aLang = "Heb" And lblWelcomeStr = "" And lblWelcome2Str = "") Or (aLang = "Eng" And lblWelcomeStrEng = "" And lblWelcome2StrEng = "") Then
                'don't do anything
            Else
                If aLang = "Heb" Then
                    lblWelcome.Text = lblWelcomeStr
                    lblWelcome2.Text = lblWelcome2Str
                Else
                    lblWelcome.Text = lblWelcomeStrEng
                    lblWelcome2.Text = lblWelcome2StrEng
                End If
            End If

            lblDeployUser.Text = lblDeployUserStr
            lblDeployCredit.Text = lblDeployUserCreditStr
            lblDeployCredit2.Text = lblDeployUserCredit2Str
            ' An empty picture name falls back to the default logo inside the FBData folder.
            If picStart = "" Then picStart = "FBLogo.JPG"
            findIfFileExistStr = FBFileLocation + "\" + "FBData" + "\" + picStart
            findIfFileExist()
            If findIfFileExistBoolean = True Then
                ' Paths are built with backslashes, so they are converted to the platform
                ' separator before the PictureBox loads the image.
                PicHomePage.ImageLocation = findIfFileExistStr.Replace("\", IO.Path.DirectorySeparatorChar)
            Else
                If aLang = "Heb" Then msgStr = "תמונת דף כניסה לא נמצאה"
                If aLang = "Eng" Then msgStr = "Start Page Picture Is Missing"
                messageOnTop()
            End If
        End If

        If lblAppStr = "FamilyBookView" Then

            If aLang = "Heb" Then lblLicense.Text = lblLicenseStrHeb
            If aLang = "Eng" Then lblLicense.Text = lblLicenseStrEng

            If aLang = "Heb" Then lblLicStr.Text = lblLicenseStrHeb
            If aLang = "Eng" Then lblLicStr.Text = lblLicenseStrEng

            lblWelcome.Text = lblWelcomeStrDeploy
            lblWelcome2.Text = lblWelcome2StrDeploy
            lblDeployUser.Text = lblDeployUserStrDeploy
            lblDeployCredit.Text = lblDeployUserCreditStrDeploy
            lblDeployCredit2.Text = lblDeployUserCredit2StrDeploy
            findIfFileExistStr = FBFileLocation + "\" + "FBData" + "\" + picStartDeploy
            findIfFileExist()
            If findIfFileExistBoolean = True Then
                PicHomePage.ImageLocation = findIfFileExistStr.Replace("\", IO.Path.DirectorySeparatorChar)
            Else
                If aLang = "Heb" Then msgStr = "תמונת דף כניסה לא נמצאה"
                If aLang = "Eng" Then msgStr = "Start Page Picture Is Missing"
                messageOnTop()
            End If

            ' The view edition hides the password entry controls.
            txtPassword.Visible = False
            BtnUserPasswordShow.Visible = False
        End If

        ' When writing is disabled, a read-only note in the active language is added to the title.
        If DBWrite = False Then
            If aLang = "Heb" Then Me.Text = lblAppStr + " - " + "אין אפשרות לעריכה"
            If aLang = "Eng" Then Me.Text = lblAppStr + " - " + "No Editing"
        End If

    End Sub

    Private Sub MyFamilySettings()

        ' Overwrites the deploy labels with fixed Hebrew text and shows the family apps button.
        lblDeployUser.Text = "מופץ לכם על ידי: ישראל ישראלי"
        lblDeployCredit.Text = "לעדכונים ותמונות, תוכלו לשלוח מייל ל"
        lblDeployCredit2.Text = "family.updates@mail.example"
        BtnMyFamilyApps.Visible = True

    End Sub

    Private Sub writeToDb()
        '    שורת קובץ ה  SQL -ה 

        If (con.State = ConnectionState.Closed) Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_fam"
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "familys")

        MaxRows = ds.Tables("familys").Rows.Count
        incDec = -1
        Dim dsrow1 As DataRow = ds.Tables("familys").Rows(0) ' 5= date ,12 new field of an embpty date

        Dim j As Integer
        Dim m As String
        For j = 0 To MaxRows - 1

            ' Reorders a dd/mm/yyyy string into yyyymmdd, so "05/03/1990" becomes "19900305", and
            ' stores it in column 12.
            m = Mid(ds.Tables("familys").Rows(j).Item(5), 7, 4) & Mid(ds.Tables("familys").Rows(j).Item(5), 4, 2) & Mid(ds.Tables("familys").Rows(j).Item(5), 1, 2)
            ' The command builder gives the adapter the update command that da.Update needs, so
            ' each changed row is written back inside the loop.
            Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(da)
            ds.Tables("familys").Rows(j).Item(12) = m
            da.Update(ds, "familys")
        Next

        If (con.State = ConnectionState.Open) Then
            con.Close()
        End If
    End Sub

    Private Sub CopyAllFamilyInfo()
        Dim i As Integer
        Dim iFrom As Integer = 1
        Dim iTo As Integer = cFamNum
        ' Copies 1 to cFamNum, then 21 and 22. With cFamNum = 5, i ends at 6, which does not pass
        ' the test, so 21 and 22 are copied and i ends at 23. When cFamNum is 21 or more, the loop
        ' stops after the first pass.
        Do
            For i = iFrom To iTo
                m_StrUsersIdMap(i, tlpFamNum) = varaiables.m_StrUsersId(i)
                m_StrUsersNameMap(i, tlpFamNum) = varaiables.m_StrUsersName(i)
                m_StrUsersLoadFamIdMap(i, tlpFamNum) = varaiables.m_StrUsersLoadFamId(i)
                m_StrUsersPicDefsizeMap(i, tlpFamNum) = varaiables.m_StrUsersPicDefsize(i)
                m_StrUsersPicDefNameMap(i, tlpFamNum) = varaiables.m_StrUsersPicDefName(i)
            Next
            If i > 21 Then Exit Do
            iFrom = 21
            iTo = 22
        Loop
    End Sub
End Class
