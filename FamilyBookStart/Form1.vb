''' <summary>
''' Works as a launcher window that decides whether to offer install, run or update of a viewer
''' program, and fills its labels from a settings table. On load it builds an OLE DB connection
''' string to an Access database under FBFiles and reads tbl_sys rows into labels, an optional
''' picture and a language code. It then finds the installed viewer's folder in the registry and
''' compares that executable's file version with the setup program's version to enable buttons. The
''' language code read from the table drives setLang, so setLang must run after GetDeploySettings.
''' Each button starts an external program with Shell and then ends the whole process.
''' </summary>
Public Class Form1
    Public DbProvider As String = "Provider=Microsoft.Jet.OLEDB.4.0;"
    Public DbSource As String
    Public con As New OleDb.OleDbConnection
    Public ds As New DataSet
    Public da As New OleDb.OleDbDataAdapter
    Public sql As String
    Public incDec As Int32
    Public MaxRows As Int32
    Public appPath As String = Application.StartupPath
    Public InstalledFolderPath As String
    Public InstalledFilePath As String

    ''' <summary>
    ''' These two fields carry the input path and the result for findIfFileExist: a caller sets the
    ''' string, calls the method, then reads the Boolean.
    ''' </summary>
    Public findIfFileExistStr As String
    Public findIfFileExistBoolean As Boolean
    ''' <summary>
    ''' Set from column 2 of the "Lang" row; setLang acts only on "Heb" or "Eng", and any other
    ''' value leaves the designer text.
    ''' </summary>
    Public alang As String


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbSource = "Data Source=" & appPath & "\FBFiles\FamilyBookDataBase.mdb; Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        con.ConnectionString = DbProvider & DbSource
        ' The connection string must be set before GetDeploySettings opens the connection, and
        ' setLang comes last because alang is filled while the rows are read.
        GetDeploySettings()
        compareSettingsFile()
        setLang()
        
    End Sub
    Private Sub setLang()
        If alang = "Heb" Then
            lblExplain.Text = "בהפעלה ראשונה יש להתקין את התוכנה. תהליך פשוט של כחצי דקה"
            lblRun.Text = "הפעל את התוכנה הקיימת"
            lblInstall.Text = "בהפעלה ראשונה יש להתקין את התוכנה"
            lblUpdate.Text = "רצוי לעדכן את התוכנה"
            BtnInstall.Text = "התקן"
            BtnRun.Text = "הפעל"
            BtnUpdate.Text = "עדכן"
            BtnClose.Text = "סיום"
        End If
        If alang = "Eng" Then
            lblExplain.Text = "First time You have to Install the Application, Proccess of half a minute"
            lblRun.Text = "Start Installed Application"
            lblInstall.Text = "First time You have to Install the Application"
            lblUpdate.Text = "There is an New Upate"
            BtnInstall.Text = "Intall"
            BtnRun.Text = "Run"
            BtnUpdate.Text = "Update"
            BtnClose.Text = "End"
        End If
    End Sub

    ''' <summary>
    ''' Each row is matched by the key in column 1, with column 2 as an on/off flag and column 3 as
    ''' the value. TitleTop and Title test column 3 itself, so a value of "0" blanks the label. The
    ''' other keys test column 2, so a row ("UserDeploy", "0", "text") blanks the label even though
    ''' text is present.
    ''' </summary>
    Private Sub GetDeploySettings()

        If con.State = ConnectionState.Closed Then con.Open()

        ' Fill adds rows to the existing "sys" table, so clearing first keeps a repeated call from
        ' adding the same rows again.
        ds.Clear()
        Dim i As Int32

        sql = "SELECT * FROM tbl_sys"
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")

        ' With an empty table the loop does not run: labels keep their designer text and alang
        ' stays unset, so setLang changes nothing.
        MaxRows = ds.Tables("sys").Rows.Count
        i = 0
        ' Keys are not unique in the code's view; if two rows share a key, the later row's value
        ' is the one left on the label.
        For i = 0 To MaxRows - 1


            If ds.Tables("sys").Rows(i).Item(1).ToString = "TitleTop" Then
                If ds.Tables("sys").Rows(i).Item(3).ToString <> "0" Then
                    lblWelcomeStr.Text = ds.Tables("sys").Rows(i).Item(3).ToString
                Else : lblWelcomeStr.Text = ""
                End If
            End If
            If ds.Tables("sys").Rows(i).Item(1).ToString = "Title" Then
                If ds.Tables("sys").Rows(i).Item(3).ToString <> "0" Then
                    lblWelcomeStr2.Text = ds.Tables("sys").Rows(i).Item(3).ToString
                Else : lblWelcomeStr2.Text = ""
                End If
            End If
            If ds.Tables("sys").Rows(i).Item(1).ToString = "PicStart" Then
                If ds.Tables("sys").Rows(i).Item(2).ToString <> "0" Then
                    ' The image file name is taken from column 3 under FBFiles\FBData. If that
                    ' file is missing, the designer image stays.
                    findIfFileExistStr = appPath & "\FBFiles\FBData\" & ds.Tables("sys").Rows(i).Item(3).ToString
                    findIfFileExist()
                    If findIfFileExistBoolean = True Then
                        PicStartDeploy.ImageLocation = findIfFileExistStr
                    End If
                End If
            End If
            ' When UserDeploy is switched off, its caption label lblDep is blanked as well as the
            ' value label.
            If ds.Tables("sys").Rows(i).Item(1).ToString = "UserDeploy" Then
                If ds.Tables("sys").Rows(i).Item(2).ToString <> "0" Then
                    lblDeployUserStr.Text = ds.Tables("sys").Rows(i).Item(3).ToString
                Else
                    lblDeployUserStr.Text = ""
                    lblDep.Text = ""
                End If
            End If
            If ds.Tables("sys").Rows(i).Item(1).ToString = "CreditTop" Then
                If ds.Tables("sys").Rows(i).Item(2).ToString <> "0" Then
                    lblDeployUserCreditStr.Text = ds.Tables("sys").Rows(i).Item(3).ToString
                Else : lblDeployUserCreditStr.Text = ""
                End If
            End If

            If ds.Tables("sys").Rows(i).Item(1).ToString = "CreditDown" Then
                If ds.Tables("sys").Rows(i).Item(2).ToString <> "0" Then
                    lblDeployUserCredit2Str.Text = ds.Tables("sys").Rows(i).Item(3).ToString
                Else : lblDeployUserCredit2Str.Text = ""
                End If
            End If
            If ds.Tables("sys").Rows(i).Item(1).ToString = "Password" Then
            End If
            If ds.Tables("sys").Rows(i).Item(1).ToString = "Lang" Then alang = ds.Tables("sys").Rows(i).Item(2).ToString
        Next

    End Sub

    ''' <summary>
    ''' File.Exists returns False rather than throwing for an empty or Nothing path or one it cannot
    ''' access, so callers only see True or False.
    ''' </summary>
    Public Sub findIfFileExist()

        If System.IO.File.Exists(findIfFileExistStr) Then
            findIfFileExistBoolean = True
        Else
            findIfFileExistBoolean = False

        End If

    End Sub

    Private Sub DisplayVerInfo()
        ' InstalledFilePath is set in ReadRegistry, which calls this method only after confirming
        ' that file exists.
        Dim InstalledVersion As String = FileVersionInfo.GetVersionInfo(InstalledFilePath).FileVersion
        Dim SetupVersion As String

        findIfFileExistStr = appPath & "\FBFiles\FamilyBookView8Setup.exe"
        findIfFileExist()
        If findIfFileExistBoolean = True Then
            SetupVersion = FileVersionInfo.GetVersionInfo(findIfFileExistStr).FileVersion
        End If

        ' If the setup version starts with a space, the comparison is skipped and execution falls
        ' through to enabling all three buttons.
        If Mid(SetupVersion, 1, 1) = " " Then
        Else
            ' The versions are compared part by part as numbers. For example, "8.1" >
            ' "8.0", so Update is offered.
            If IsVersionNewer(SetupVersion, InstalledVersion) Then
                BtnInstall.Enabled = False
                BtnRun.Enabled = True
                BtnUpdate.Enabled = True
                Exit Sub
            Else
                BtnInstall.Enabled = False
                BtnRun.Enabled = True
                BtnUpdate.Enabled = False
                Exit Sub
            End If
        End If
        BtnInstall.Enabled = True
        BtnRun.Enabled = True
        BtnUpdate.Enabled = True
    End Sub

    ''' <summary>
    ''' Both strings are split on dots and compared part by part with Val, with a missing part
    ''' counted as 0, and the first differing part decides. For example, "8.10" against "8.9" gives
    ''' 10 &gt; 9, so True. "8.0" against "8" is equal in every part, so False. A non-numeric part
    ''' reads as 0.
    ''' </summary>
    Private Function IsVersionNewer(ByVal a As String, ByVal b As String) As Boolean
        Dim pa() As String = Split(a, ".")
        Dim pb() As String = Split(b, ".")
        Dim n As Int32
        For n = 0 To Math.Max(pa.Length, pb.Length) - 1
            Dim va As Double = 0
            Dim vb As Double = 0
            If n < pa.Length Then va = Val(pa(n))
            If n < pb.Length Then vb = Val(pb(n))
            If va <> vb Then Return va > vb
        Next
        Return False
    End Function

    Private Sub ReadRegistry()
        ' If the key or value is absent, GetValue returns Nothing, and the path below becomes just
        ' "\FamilyBookView8.exe", which normally fails the existence check and leaves only Install
        ' enabled.
        InstalledFolderPath = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\fff\Shell\Open\Command", "ViewAppPath", Nothing)
        InstalledFilePath = InstalledFolderPath & "\" & "FamilyBookView8.exe"
        'We check if the file exist and if not then btnInstall=true,BtnRun=false, BtnUpdate=false
        'Else If this informations exist then we try to read the Version info and then display it
        findIfFileExistStr = InstalledFilePath
        findIfFileExist()
        If findIfFileExistBoolean = True Then
            DisplayVerInfo()
        Else
            BtnInstall.Enabled = True
            BtnRun.Enabled = False
            BtnUpdate.Enabled = False
        End If
    End Sub

    
    Private Sub compareSettingsFile()
        Dim d As Date
        ' ReadRegistry sets the button states here, so compareSettingsFile must run after the
        ' form's controls exist and before the user can click.
        ReadRegistry()
        ' Any error from FileDateTime, such as a missing file, is ignored so loading continues.
        On Error Resume Next
        d = FileDateTime(InstalledFilePath)
        d = FileDateTime(appPath & "\FBFiles\FamilyBookViewSetup.exe")

    End Sub

    ''' <summary>
    ''' End stops the process at once, without the normal form closing sequence.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        End
    End Sub


    Private Sub BtnInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInstall.Click
        Dim FBFilesFolderSetupFile As String

        FBFilesFolderSetupFile = appPath & "\FBFiles\FamilyBookView8Setup.exe"
        If System.IO.File.Exists(FBFilesFolderSetupFile) Then

            ' Quotes keep a path with spaces as one command, and style 1 opens the setup normally
            ' with focus. Shell does not wait, so the launcher ends right after starting it, and
            ' it also ends when the setup file is absent.
            Shell(Chr(34) & FBFilesFolderSetupFile & Chr(34), 1)
        End If

        End
    End Sub

    Private Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        Dim FBFilesFolderSetupFile As String

        ' Update runs the same setup program as Install; the two differ only in which button state
        ' DisplayVerInfo or ReadRegistry enabled.
        FBFilesFolderSetupFile = appPath & "\FBFiles\FamilyBookView8Setup.exe"
        If System.IO.File.Exists(FBFilesFolderSetupFile) Then
            Shell(Chr(34) & FBFilesFolderSetupFile & Chr(34), 1)

        End If
        End
    End Sub

    Private Sub BtnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRun.Click
        Dim InstalledFolderPathAndName As String

        InstalledFolderPathAndName = InstalledFolderPath & "\FamilyBookView8.exe"
        If System.IO.File.Exists(InstalledFolderPathAndName) Then
            ' The viewer is started with the launcher's FBFiles folder passed as one quoted
            ' argument.
            InstalledFolderPathAndName = Chr(34) & InstalledFolderPath & "\FamilyBookView8.exe" & Chr(34) & " " & Chr(34) & appPath & "\FBFiles" & Chr(34)
            Shell(InstalledFolderPathAndName, 1)
        End If
        End
    End Sub

    Private Sub PicStartDeploy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicStartDeploy.Click

    End Sub
End Class
