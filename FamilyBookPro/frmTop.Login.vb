' Event handlers for the main form's navigation buttons, password login, family picture slideshow
' and resizing, plus helpers that keep a small hidden cache file of loaded families and that step
' the event month forward or back. Most button handlers stop the message timer, hide panels
' through PnlHide and then open a feature; license-gated buttons check licenseStatus first and
' fall back to NoLicenseMessage. The three cache helpers share one file under AppPath: each
' creates it if missing, clears its Hidden attribute, reads or rewrites it, and hides it again.
' Data moves through form-wide fields such as loadedFamId, c_index, StrSplitBySpace and
' StartD/EndD/CurrentD, which callers must set before calling these helpers.
Imports System.AppDomain
Imports OleDb
Imports System.IO
Imports System.Threading
Imports System.Timers
Imports Microsoft.VisualBasic.FileIO
Partial Public Class frmTop
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Made visible only by AdminAccess, after a correct password under the "MyFamily" license.
  ''' </summary>
  Friend WithEvents PnlZenmenex As System.Windows.Forms.Panel


  ''' <summary>
  ''' The picture, video and reports buttons take the same path: stop the message timer, hide the
  ''' panels, then call NotWorking.
  ''' </summary>
  Private Sub BtnShowPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowPic.Click
    Call tmrMessageStop()
    PnlHide()
    Call NotWorking()
  End Sub


  Private Sub BtnShowPic_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShowPic.MouseLeave
    Me.Cursor = Cursors.Arrow


  End Sub

  ''' <summary>
  ''' The hand cursor is set on every MouseMove over the button, not once on enter; the matching
  ''' MouseLeave handler puts the arrow back.
  ''' </summary>
  Private Sub BtnShowPic_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnShowPic.MouseMove
    Me.Cursor = Cursors.Hand

  End Sub

  Private Sub BtnShowVid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowVid.Click

    Call tmrMessageStop()
    PnlHide()
    Call NotWorking()

  End Sub

  Private Sub BtnShowVid_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShowVid.MouseLeave
    Me.Cursor = Cursors.Arrow


  End Sub

  Private Sub BtnShowVid_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnShowVid.MouseMove
    Me.Cursor = Cursors.Hand

  End Sub

  Private Sub btnShowReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReports.Click
    Call tmrMessageStop()
    PnlHide()
    Call NotWorking()

  End Sub

  ''' <summary>
  ''' Hovering over the reports button already hides the panels, before any click.
  ''' </summary>
  Private Sub btnShowReports_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowReports.MouseEnter
    PnlHide()
  End Sub

  Private Sub btnShowReports_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowReports.MouseLeave
    Me.Cursor = Cursors.Arrow


  End Sub

  Private Sub btnShowReports_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnShowReports.MouseMove
    Me.Cursor = Cursors.Hand


  End Sub

  Private Sub BtnFamMovePlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


  End Sub

  Private Sub BtnFamMoveMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


  End Sub

  Private Sub BtnFamMoveMinus_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

  End Sub

  Private Sub BtnFamMovePlus_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

  End Sub

  ''' <summary>
  ''' The cache panel hides itself as soon as the pointer leaves it.
  ''' </summary>
  Private Sub PnlCache_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnlCache.MouseLeave
    PnlCache.Visible = False
  End Sub

  Private Sub PnlCache_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlCache.Paint
  End Sub

  Private Sub PicBig_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub

  ''' <summary>
  ''' The empty Then branch lets "noEdit", "yeEdit" and "full" fall through to loadLicense; any
  ''' other status, including an empty one, gets the no-license message.
  ''' </summary>
  Private Sub BtnLicense2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLicense2.Click
    Call tmrMessageStop()
    If licenseStatus = "noEdit" Or licenseStatus = "yeEdit" Or licenseStatus = "full" Then
    Else
      Call NoLicenseMessage()
      Exit Sub
    End If
    Call PnlHide()
    Call loadLicense()
  End Sub


  Private Sub BtnLicense2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnLicense2.MouseLeave
    Me.Cursor = Cursors.Arrow

  End Sub

  Private Sub BtnLicense2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnLicense2.MouseMove
    Me.Cursor = Cursors.Hand

  End Sub

  Private Sub BtnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSettings.Click
    ' Settings need a higher status than the license button: only "yeEdit" or "full" pass, so
    ' "noEdit" is refused here.
    If licenseStatus = "yeEdit" Or licenseStatus = "full" Then
    Else
      Call NoLicenseMessage()
      Exit Sub
    End If

    Call PnlHide()
    Call frmSettingsShow()

  End Sub

  Private Sub TlpPicFam_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TlpPicFam.MouseLeave

  End Sub

  Private Sub TlpPicFam_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TlpPicFam.MouseMove

  End Sub

  Private Sub TlpPicFam_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpPicFam.Paint

  End Sub

  Private Sub LstViewFamily_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub

  Private Sub LstViewUsers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub

  ''' <summary>
  ''' Cache lines have the form count,familyId,fullName,timestamp; loading a known family raises its
  ''' count, and a new family is appended with count 1.
  ''' </summary>
  Private Sub WriteToFile()

    ' With the database not writable, the cache file is left completely untouched.
    If DBWrite = False Then
      Exit Sub
    End If

    Dim sFilePath As String = AppPath & "\CachedFams8.dat"
    Dim attr As FileAttributes

    ' An empty file is created first so that SetAttributes and ReadAllLines below do not fail on a
    ' missing path.
    If Not System.IO.File.Exists(sFilePath) Then
      System.IO.File.Create(sFilePath).Dispose()
    End If

    attr = FileAttributes.Normal

    ' The Hidden flag is cleared before writing because File.WriteAllLines cannot overwrite a
    ' hidden file on Windows.
    System.IO.File.SetAttributes(sFilePath, attr)

    Try
      Dim line As String
      Dim strSplit As String()
      Dim FamCache As String()

      FamCache = System.IO.File.ReadAllLines(sFilePath)

      Dim i As Integer
      Dim found As Boolean = False

      For i = 0 To FamCache.Length - 1
        line = FamCache(i)

        strSplit = line.Split(",")

        ' Only the first line matching both id and full name is updated. A line with fewer than
        ' three comma-separated fields throws here and sends control to the catch.
        If strSplit(1) = loadedFamId And strSplit(2) = LoadFamilyFullNameStrWrite Then

          ' The string count plus 1 is added numerically by VB's late conversion, so "2,17,Name,…"
          ' becomes "3,17,Name,…" with a fresh timestamp.
          strSplit(0) = strSplit(0) + 1

          strSplit(3) = DateY & DateM & DateD & timeH & timeM & timeS
          FamCache(i) = String.Format("{0},{1},{2},{3}", strSplit(0), strSplit(1), strSplit(2), strSplit(3))

          found = True
          Exit For

        End If

      Next
      ' No match appends a new line in place; a match rewrites the whole file from the edited
      ' array.
      If Not found Then
        Using writeFam As System.IO.StreamWriter = New System.IO.StreamWriter(sFilePath, True)

          writeFam.WriteLine("1," & loadedFamId & "," & LoadFamilyFullNameStrWrite & "," & DateY & DateM & DateD & timeH & timeM & timeS)
          writeFam.Close()

        End Using
      Else
        System.IO.File.WriteAllLines(sFilePath, FamCache)
      End If

      ' These flags tell the rest of the form that a cache now exists and must be reread.
      famCacheExist = 1
      famCacheFileChanged = True
    Catch ex As Exception
      ' On any failure the whole cache file is deleted and famCacheExist is cleared, and the
      ' re-hide step below is skipped.
      If System.IO.File.Exists(sFilePath) Then
        System.IO.File.Delete(sFilePath)
        famCacheExist = 0

        Exit Sub
      End If
    End Try

    attr = FileAttributes.Hidden
    System.IO.File.SetAttributes(sFilePath, attr)

  End Sub

  ''' <summary>
  ''' Deletes the zero-based line c_index from the cache (c_index 2 removes the third line).
  ''' </summary>
  Private Sub RemoveLineFromFile()

    Dim sFilePath As String = AppPath & "\CachedFams8.dat"
    Dim attr As FileAttributes

    If Not System.IO.File.Exists(sFilePath) Then
      System.IO.File.Create(sFilePath).Dispose()
    End If

    attr = FileAttributes.Normal

    System.IO.File.SetAttributes(sFilePath, attr)

    Try
      Dim lines As New System.Collections.Generic.List(Of String)(System.IO.File.ReadAllLines(sFilePath))
      ' An index outside the list throws here; the empty catch swallows it, so the file and
      ' famCacheFileChanged stay as they were.
      lines.RemoveAt(c_index)

      System.IO.File.WriteAllLines(sFilePath, lines.ToArray())
      famCacheFileChanged = True
    Catch ex As Exception

    End Try

    attr = FileAttributes.Hidden
    System.IO.File.SetAttributes(sFilePath, attr)

  End Sub


  ''' <summary>
  ''' Refills LstFamily with one entry per cache line, each line first passed through SplitByMinus.
  ''' </summary>
  Private Sub ReadFromFile()

    Dim sFilePath As String = AppPath & "\CachedFams8.dat"
    Dim attr As FileAttributes

    If Not System.IO.File.Exists(sFilePath) Then
      System.IO.File.Create(sFilePath).Dispose()
    End If

    attr = FileAttributes.Normal

    System.IO.File.SetAttributes(sFilePath, attr)

    Try
      LstFamily.Items.Clear()


      Dim currentLine As String
      ' Only IOException is caught, so other exceptions propagate to the caller.
      Dim famReader As TextReader = New StreamReader(sFilePath)
      Do
        currentLine = famReader.ReadLine
        If currentLine Is Nothing Then Exit Do
        StrSplitBySpace = currentLine
        Call SplitByMinus()
        LstFamily.Items.Add(StrSplictStr(0))
      Loop

      famReader.Close()
      famReader = Nothing

    Catch e As IOException

    End Try

    attr = FileAttributes.Hidden
    System.IO.File.SetAttributes(sFilePath, attr)

  End Sub

  ''' <summary>
  ''' Splits StrSplitBySpace on "-" into StrSplictStr starting at index 1, leaving StrSplitMax as
  ''' the piece count: "a-b-c" gives entries 1 to 3 as "a", "b", "c" and StrSplitMax 3. Index 0 is
  ''' not written.
  ''' </summary>
  Private Sub SplitByMinus()
    StrSplitMax = 0
    Dim s As String

    For Each s In StrSplitBySpace.Split("-")

      StrSplitMax = StrSplitMax + 1
      StrSplictStr(StrSplitMax) = s
    Next s


  End Sub
  Private Sub LstUsers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstUsers.SelectedIndexChanged

    ' Records that the users list holds the focus, for code that branches on FormFocusList.
    FormFocusList = "ShowUsersList"
  End Sub

  Private Sub frmTop_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

    ' A minimized window is skipped because its client area collapses, which would give a zero
    ' font size.
    If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
      Exit Sub
    End If
    ' Assigning the Double quotient to an Integer rounds it: a 900x600 client area gives font size
    ' 20 and 300x200 labels.
    Dim FontSize As Integer = Me.ClientSize.Height / 30
    lblWelcome.Size = New Size(Me.ClientSize.Width / 3, Me.ClientSize.Height / 3)
    lblWelcome.Font = New Font("Tahoma", FontSize,
    FontStyle.Bold)

    lblWelcome2.Size = New Size(Me.ClientSize.Width / 3, Me.ClientSize.Height / 3)
    lblWelcome2.Font = New Font("Tahoma", FontSize,
    FontStyle.Bold)

  End Sub

  Private Sub lblWelcome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


  End Sub

  Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

  End Sub
  Private Sub CmbSetView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


  End Sub

  Private Sub TlpView_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpView.Paint

  End Sub

  Private Sub BtnEditHomePage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub

  Private Sub lblVid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub

  ''' <summary>
  ''' Closing the video restores the command strip and drops the panel border.
  ''' </summary>
  Private Sub BtnVideoClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Call ResetVideo()
    TlpHisAndVidCmd.Visible = True
    PnlHisAndVid.BorderStyle = BorderStyle.None
  End Sub

  Private Sub BtnVidBig_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

  End Sub

  Private Sub BtnVidBig_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

  End Sub

  Private Sub BtnVideoClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub
  Private Sub BtnVideoClose_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

  End Sub

  Private Sub PicHomePage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


  End Sub


  Private Sub BtnPicStartFam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Call TmrFamilyPicTrue()

  End Sub


  Private Sub lblDeployUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


  End Sub

  Private Sub AxMediaPlayer1_Enter_1(ByVal sender As System.Object, ByVal e As System.EventArgs)


  End Sub

  Private Sub TlpPicBig_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The enlarged picture panel closes as soon as the pointer leaves its layout.
    PnlBigPic.Visible = False
  End Sub

  Private Sub TlpPicBig_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

  End Sub

  ''' <summary>
  ''' LstPicFam.Text holds the slideshow counter; an empty text counts as 0, and each tick advances
  ''' it by one before the pictures are shown.
  ''' </summary>
  Private Sub tmrFamilyPic_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFamilyPic.Tick

    Dim intPicFlow As Integer

    If LstPicFam.Text = "" Then
      LstPicFam.Text = "0"
      intPicFlow = "0"
    End If
    intPicFlow = LstPicFam.Text

    intPicFlow = intPicFlow + 1

    LstPicFam.Text = intPicFlow
    Call ShowFamilyPictures()
    iPic = intPicFlow


    Call TlpBigPicSize()

    ' The wrap check runs after ShowFamilyPictures, so with a maximum of 5 a counter of 5 becomes
    ' 6 for that call and for iPic, and only then is the text reset to "1".
    If intPicFlow > p_StrFamilyPicturesMax Then

      intPicFlow = 1
      LstPicFam.Text = "1"
    End If


    ' User pictures change only when not stopped and when the ChangeUserPic string is exactly
    ' "True"; the indicator is turned red first.
    If ChangeUserPicStop = False Then

      If ChangeUserPic = "True" Then

        GetPicturesChange.BackColor = Color.Red
        Call ChangeUserPicture()
      End If


    End If

  End Sub

  Private Sub BtnEmailSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEmailSettings.Click
    Call tmrMessageStop()
    If licenseStatus = "yeEdit" Or licenseStatus = "full" Then
    Else
      Call NoLicenseMessage()
      Exit Sub
    End If
    Call PnlHide()

    ' From here any run-time error jumps to err1, ending the handler silently.
    On Error GoTo err1

    Dim pname As String
    Dim strRun As String


    pname = AppPath & "\FamilyBookSendMail.exe"

    If File.Exists(pname) Then

      ' The path is quoted so spaces survive Shell, and all settings go as one comma-joined
      ' argument: language, data file location, license status, app string, DayTimeCache and date
      ' format.
      strRun = Chr(34) & AppPath & "\FamilyBookSendMail.exe" & Chr(34) & " " & aLang & "," & FBFileLocation & "," & licenseStatus & "," & lblAppStr & "," & DayTimeCache & "," & DateStrFormatM

      Shell(strRun, vbNormalFocus) ' Run it.

    Else

      ' A language other than "Heb" or "Eng" leaves msgStr as it was before messageOnTop shows it.
      If aLang = "Heb" Then
        msgStr = "התוכנה - מיילר - לא נמצאה, נא התקן את התוכנה מחדש"
      End If
      If aLang = "Eng" Then
        msgStr = "Email Application was not Found. Please Reinstall FamilyBook Application"
      End If
      messageOnTop()

    End If
err1:
  End Sub

  ''' <summary>
  ''' Closing the slideshow resets it, shows the start button again and hides the picture table.
  ''' </summary>
  Private Sub BtnPicClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPicClose.Click

    ResetFamilyPic()
    BtnPicFam.Visible = True

    PnlPicFam.BorderStyle = BorderStyle.None
    PnlPicFam.Visible = True
    TlpPicFam.CellBorderStyle = TableLayoutPanelCellBorderStyle.None

    TlpPicFam.Visible = False
  End Sub

  ''' <summary>
  ''' Toggles the slideshow from the timer's current state.
  ''' </summary>
  Private Sub RunOrStopFamilyPic()

    If tmrFamilyPic.Enabled = True Then
      Call TmrFamilyPicFalse()
    ElseIf tmrFamilyPic.Enabled = False Then
      Call TmrFamilyPicTrue()
    End If
  End Sub

  Private Sub BtnPicStartFam_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPicStartFam.Click

    ' The toggle runs only when BtnSaveDragPic is hidden after InAMiddelOfPicSave has run.
    Call InAMiddelOfPicSave()
    If BtnSaveDragPic.Visible = True Then
      Exit Sub
    Else
      Call RunOrStopFamilyPic()
    End If
  End Sub

  Private Sub txtPassword_KeyDown3(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown

    ' Enter only moves focus to the login button; the login itself still needs that button to be
    ' clicked.
    If e.KeyData = Keys.Enter Then

      Call BtnPassword.Focus()
    End If
  End Sub

  Private Sub txtPassword_TextChanged_3(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub
  ''' <summary>
  ''' The two tests below pick one path: "FamilyBookPro", or "MyFamily" with any app, goes to
  ''' AdminAccess; "FamilyBookView" without "MyFamily" goes to UserAccess; any other app string
  ''' without "MyFamily" calls neither.
  ''' </summary>
  Private Sub BtnPassword_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPassword.Click
    frmFirst.Close()
    ErrorCodeNumMessage()
    Call FrmSize()
    Call TlpViewShow()

    If lblAppStr = "FamilyBookPro" Or UserLicense = "MyFamily" Then

      Call AdminAccess()
    End If

    If lblAppStr = "FamilyBookView" And UserLicense <> "MyFamily" Then


      Call UserAccess()

    End If
  End Sub

  Private Sub AdminAccess()

    ' When no password exists yet, one is set and a modal message box is shown before the entered
    ' text is compared.
    If PasswordIsSet = False Then
      Call SetPassword()

      frmMsgbox.ShowDialog()

    End If

    If txtPassword.Text = adminPassword Then
      If UserLicense = "MyFamily" Then
        WebBrowser1.Navigate("http://counter.example/familyBookSetup/Myfamilycount.htm")

      Else
        WebBrowser1.Navigate("http://counter.example/familyBookSetup/familycount.htm")

      End If
      ' The counter page and TmrCheckWork are started before the "MyFamily" check below, so they
      ' stay active even if that check stops the login.
      TmrCheckWork.Enabled = True

      ' Under "MyFamily" the checkbox must be ticked; otherwise a Hebrew prompt appears in the
      ' password label and login stops here.
      If UserLicense = "MyFamily" And ChkHol.Checked = False Then
        lblEnterPassword.Text = "נא אשר שהיום יום חול"
        Exit Sub
      End If
      Call frmMp3.Mp3Stop()


      frmMp3.tmrMusic.Enabled = True
      ' An unwritable database still lets login continue; only the warning text differs by
      ' license, and "FamilyBookView" without "MyFamily" gets none.
      If DBWrite = False Then

        If lblAppStr = "FamilyBookPro" And UserLicense <> "MyFamily" Then

          If aLang = "Heb" Then
            MsgBox("אין לתוכנה אפשרות לכתוב לקובץ הנתונים" + vbNewLine + "בדוק הרשאות לספרייה והפעל את התוכנה מחדש" + vbNewLine + "התוכנה תיפתח לקריאה בלבד", MsgBoxStyle.MsgBoxRight)
          End If
          If aLang = "Eng" Then
            MsgBox("The Application Cannot Write to the DataBase" + vbNewLine + "Check the Folder Permissions and Restart the Application" + vbNewLine + "The Application will Open In Read Only Mode")
          End If

        End If
        If lblAppStr = "FamilyBookView" And UserLicense <> "MyFamily" Then


        End If

        If UserLicense = "MyFamily" Then
          If aLang = "Heb" Then
            MsgBox("אין לתוכנה אפשרות לכתוב לקובץ הנתונים" + vbNewLine + "אם התוכנה רצה מדיסק, תצטרך להעתיק את הנתונים לכונן במחשב" + vbNewLine + "התוכנה תיפתח לקריאה בלבד", MsgBoxStyle.MsgBoxRight)
          End If
          If aLang = "Eng" Then
            MsgBox("The Application Cannot Write to the DataBase" + vbNewLine + "If Application is running from CD youwill have to Copy its content to the Computer" + vbNewLine + "The Application will Open In Read Only Mode")
          End If
        End If

      End If
      TlpTop.Visible = False
      TlpTopShape.Visible = False
      TlpAbout.Visible = False
      TabControl1.SelectedTab = TabView


      TlpScroolBar.Visible = False

      ' CheckNumberOfFamilies sets MaxFamilyRows; zero rows opens the family form to add the first
      ' family instead of loading one.
      Call CheckNumberOfFamilies()
      If MaxFamilyRows = 0 Then
        FormFocusFamily = "AddFirstFamily"
        Call FrmFamilyShow()

      Else
        ' A nonzero StartFamId loads that family at once; Full and Big sizes call LoadFamilyInFull
        ' first, and Map sets SetDorDownOrUp to "add" before loadFamily.
        If StartFamId <> 0 Then

          FormFocus = "Show"

          ShowLoaderString = StartFamName
          loadedFamId = StartFamId
          LoadOrRefresh = "Load"
          If SetSize = "Full" Or SetSize = "Big" Then

            Call LoadFamilyInFull()
          End If


          If SetSize = "Map" Then
            SetDorDownOrUp = "add"
          End If
          Call loadFamily()
        Else
          FormFocus = "Select"
        End If

        BtnShowFamilyList.Visible = True
        BtnShowUsersList.Visible = True
        Call ShowControlButtons()
        Call LoadCurrentMonth()

        frmMp3.Mp3Stop()

        tmrMusic.Enabled = True
        If UserLicense = "MyFamily" Then

          PnlZenmenex.Visible = True
        End If
      End If

      Exit Sub
    Else


      ' A wrong password shows a message in the current language and clears the box for another
      ' try.
      If aLang = "Heb" Then

        lblEnterPassword.Text = "הסיסמא שהקשת אינה נכונה, נא שנית"
      End If
      If aLang = "Eng" Then

        lblEnterPassword.Text = "The Password is Incorrect, Please Try Again"
      End If
      txtPassword.Text = ""
      Exit Sub
    End If
  End Sub

  ''' <summary>
  ''' Resets the event month and year to today's and builds each four-character key from characters
  ''' 6 to 9 of its full Hebrew date number, so a value whose characters 6 to 9 are "0503" gives
  ''' "0503".
  ''' </summary>
  Private Sub loadEventsCurrentMonth()

    DateMEvent = DateM
    DateYEvent = DateY

    StartD = Mid(StartFullHeberewDateNumber, 6, 2) & Mid(StartFullHeberewDateNumber, 8, 2)
    EndD = Mid(EndFullHeberewDateNumber, 6, 2) & Mid(EndFullHeberewDateNumber, 8, 2)
    CurrentD = Mid(CurrentFullHeberewDateNumber, 6, 2) & Mid(CurrentFullHeberewDateNumber, 8, 2)

  End Sub
  ''' <summary>
  ''' Moves the event view one month: DateMEvent/DateYEvent step by one Gregorian month with year
  ''' wrap, and the three Hebrew keys step their month part. Any value of EventMonthPlusStus other
  ''' than "Plus" or "Minus" changes nothing. StartD, EndD and CurrentD must already hold four-digit
  ''' strings.
  ''' </summary>
  Private Sub loadEventsDifferentMonth()

    Dim tempCurrentD As String
    Dim tempCurrent As Integer
    Dim tempDateME As Integer = DateMEvent
    Dim tempDateYE As Integer = DateYEvent

    If EventMonthPlusStus = "Plus" Then
      ' December plus one becomes "01" of the next year; Format "00" keeps two digits, so 3 plus
      ' one gives "04".
      If tempDateME = 12 Then
        tempDateME = 1
        tempDateYE = tempDateYE + 1
        DateMEvent = Format(tempDateME, "00")
        DateYEvent = tempDateYE
      Else
        DateMEvent = Format(tempDateME + 1, "00")
      End If
    End If
    If EventMonthPlusStus = "Minus" Then
      If tempDateME = 1 Then
        tempDateME = 12
        tempDateYE = tempDateYE - 1
        DateMEvent = Format(tempDateME, "00")
        DateYEvent = tempDateYE
      Else
        DateMEvent = Format(tempDateME - 1, "00")
      End If
    End If
    ' The first two characters, the Hebrew month, are stepped by one and the last two are kept.
    ' With Plus, "0503" becomes "0603" and "1203" becomes "0103"; with Minus, "0103" becomes "1203".
    Dim tempStartM As String = Mid(StartD, 3, 2)
    Dim tempStartD As Integer = Mid(StartD, 1, 2)
    If EventMonthPlusStus = "Plus" Then
      tempStartD = tempStartD Mod 12 + 1
    End If
    If EventMonthPlusStus = "Minus" Then
      ' Adding 10 before Mod keeps the result in 1 to 12: 5 gives 15 Mod 12 + 1 = 4, and 1 gives
      ' 12.
      tempStartD = (tempStartD + 10) Mod 12 + 1
    End If
    StartD = Format(tempStartD, "00") & tempStartM


    ' The end key is stepped exactly like the start key, so a start-to-end range keeps its shape
    ' across months.
    Dim tempEndM As String = Mid(EndD, 3, 2)
    Dim tempEndD As Integer = Mid(EndD, 1, 2)
    If EventMonthPlusStus = "Plus" Then
      tempEndD = tempEndD Mod 12 + 1
    End If
    If EventMonthPlusStus = "Minus" Then
      tempEndD = (tempEndD + 10) Mod 12 + 1
    End If
    EndD = Format(tempEndD, "00") & tempEndM
    ' Here tempCurrentD holds the trailing two characters and tempCurrent the leading month, which
    ' is stepped like the other keys.
    tempCurrentD = Mid(CurrentD, 3, 2)
    tempCurrent = Mid(CurrentD, 1, 2)
    If EventMonthPlusStus = "Plus" Then
      tempCurrent = tempCurrent Mod 12 + 1
    End If
    If EventMonthPlusStus = "Minus" Then
      tempCurrent = (tempCurrent + 10) Mod 12 + 1
    End If
    CurrentD = Format(tempCurrent, "00") & tempCurrentD

  End Sub
End Class
