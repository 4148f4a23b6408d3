' Handlers for the main form's controls, one partial part of frmTop. It exports the grid to Excel,
' steps the events view between months, starts companion programs and the help program, opens the
' loader only for permitted licenses, prints pictures from TlpTop across several pages, and
' rescales the stacked family panels from TrackBar2. The month buttons share the EventMonthPlus
' offset, and difColor colors the date labels from it. The print handler keeps a static row index
' between pages. The zoom routine marks SeqStatus as changed so that CheckStatus can enable the
' save buttons.
Imports System.IO

Partial Public Class frmTop
    Inherits System.Windows.Forms.Form
#Region "Initialize Variables"
#Region "Gemetric Track bar & MapSequence trackbar"
#End Region
#Region "My Family Apps"
#End Region

#End Region
#Region "Family Tree"
#End Region
#Region "Next month Events"
#End Region
#Region "Controls"
#End Region
#Region "Top Form Events"
#Region "Excel"
    Private Sub BtnExcel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcel.Click
        Dim j As Integer
        Dim i As Integer
        Dim eEmpty As Object
        ' Missing.Value fills the optional template argument of Workbooks.Add, so Excel creates a
        ' workbook with its default sheets.
        eEmpty = System.Reflection.Missing.Value
        Dim ExcelApp As Microsoft.Office.Interop.Excel.Application
        ExcelApp = New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim Book As Microsoft.Office.Interop.Excel.Workbook = ExcelApp.Workbooks.Add(eEmpty)
        Dim Sheet As Microsoft.Office.Interop.Excel.Worksheet
        ' If looking up the first sheet name throws, the code tries a second, Hebrew sheet name.
        Try
            Sheet = Book.Sheets("sheet1")
        Catch ex As Exception
            Sheet = Book.Sheets("גיליון1")
        End Try
        ' Every grid row is exported (the grid has no new-row line), and ColumnCount - 4 leaves out the last three
        ' columns.
        For i = 0 To dtg.RowCount - 1
            ' Row 1 of the sheet holds headers, and grid row i goes to sheet row i + 2. Column 1
            ' gets a running number (i + 1) and a fixed Hebrew header instead of the grid's first
            ' column. For example, grid row 0 becomes sheet row 2 with the number 1. The header
            ' cells are rewritten on every pass of i.
            For j = 0 To dtg.ColumnCount - 4
                If j = 0 Then  ' the first Column
                    Sheet.Cells(1, j + 1) = "מספור"
                Else
                    Sheet.Cells(1, j + 1) = dtg.Columns(j).HeaderText.ToString
                End If
                Sheet.Cells(1, j + 1).Font.Bold = True
                If j = 0 Then
                    Sheet.Cells(i + 2, 1) = i + 1
                Else
                    Sheet.Cells(i + 2, j + 1) = dtg(j, i).Value.ToString
                End If

            Next j
        Next i
        ' Excel is shown only after every cell has been filled, so the user sees the finished
        ' sheet.
        ExcelApp.Visible = True
    End Sub
#End Region
#Region "Next Month button click"
#End Region
#Region "Month Button click"
    ''' <summary>
    ''' difColor runs after LoadCurrentMonth has set EventMonthPlus to 0, so both date labels go
    ''' back to blue.
    ''' </summary>
    Private Sub BtnThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnThisMonth.Click
        LoadCurrentMonth()
        difColor()
    End Sub
    ''' <summary>
    ''' Returns the events view to the current month: the offset is set to 0 and the status to
    ''' "Non". Then the current dates, the current month's events, the events list and the following
    ''' dates load in that order.
    ''' </summary>
    Private Sub LoadCurrentMonth()
        EventMonthPlus = 0
        varaiables.EventMonthPlusStus = "Non"
        ShowCurrentDates()
        loadEventsCurrentMonth()
        loadEvents()
        ShowNextDates()
    End Sub
#End Region
#Region "Pictures ON TOP"
    Private Sub PicAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicAbout.Click
    End Sub
#End Region
#Region "Nomi Settings"
    Private Sub ImgNomi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ImgNomi_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgNomi.Click
        showNomiMem()
    End Sub
    Private Sub BtnNomi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNomi.Click
        tmrMessageStop()
        showNomiMem()
    End Sub
    ''' <summary>
    ''' DoEvents lets pending window messages run right after the pause request, before the caller
    ''' goes on.
    ''' </summary>
    Private Sub VideoPause()
        frmVideo.AxWindowsMediaPlayer1.Ctlcontrols.pause()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Music and video are paused and the panels hidden before the modal memory dialog opens.
    ''' ShowNomi is set first so it is already true while the dialog is up. ShowDialog blocks until
    ''' the dialog closes.
    ''' </summary>
    Private Sub showNomiMem()
        frmMp3.Mp3Pause()
        PnlHide()
        VideoPause()
        varaiables.ShowNomi = True
        frmMemory.ShowDialog()
    End Sub
    Private Sub BtnNomi_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNomi.MouseEnter
        PnlEvents.Visible = False
    End Sub
    Private Sub ImgNomi_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImgNomi.MouseEnter
        PnlEvents.Visible = False
    End Sub
#End Region
#Region "Password for family form"
    Private Sub txtPassword_TextChanged_4(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
#End Region
#Region "License Status"
    Private Sub ChkHol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region
#Region "My Famil Apps and 3 buttons Click"
    ''' <summary>
    ''' Every companion launcher works the same way. It clears the message label, checks that the
    ''' executable exists in FBMyFamilyFilesLocation, hides the apps panel, and starts the program
    ''' with the argument "IsorFam". Shell with Wait False returns at once. If the file is missing,
    ''' a Hebrew reinstall notice goes in the label. This launcher also pauses the MP3 player first.
    ''' </summary>
    Private Sub BtnMyFamilyAppsOldMusic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMyFamilyAppsOldMusic.Click 'oldSound
        frmMp3.Mp3Pause()
        lblMyFamilyMsg.Text = ""
        Dim MyFamilyApps As String = FBMyFamilyFilesLocation & "\oldSound.exe"
        If File.Exists(MyFamilyApps) Then
            PnlMyFamilyApps.Visible = False
            MyFamilyApps = FBMyFamilyFilesLocation & "\oldSound.exe IsorFam"
            Shell(MyFamilyApps, AppWinStyle.NormalFocus, False, -1)
        Else
            lblMyFamilyMsg.Text = "התוכנה - מוסיקה מהעבר - לא נמצאה, נא התקן את התוכנה מחדש"
        End If
    End Sub
    Private Sub BtmKeser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmKeser.Click
        lblMyFamilyMsg.Text = ""
        Dim MyFamilyApps As String = FBMyFamilyFilesLocation & "\keser.exe"
        If File.Exists(MyFamilyApps) Then
            PnlMyFamilyApps.Visible = False
            MyFamilyApps = FBMyFamilyFilesLocation & "\keser.exe IsorFam"
            Shell(MyFamilyApps, AppWinStyle.NormalFocus, False, -1)
        Else
            lblMyFamilyMsg.Text = "התוכנה - קשר משפחתי - לא נמצאה, נא התקן את התוכנה מחדש"
        End If
    End Sub
    Private Sub BtnPicStory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPicStory.Click
        lblMyFamilyMsg.Text = ""
        Dim MyFamilyApps As String = FBMyFamilyFilesLocation & "\picstory.exe"
        If File.Exists(MyFamilyApps) Then
            PnlMyFamilyApps.Visible = False
            MyFamilyApps = FBMyFamilyFilesLocation & "\picstory.exe IsorFam"
            Shell(MyFamilyApps, AppWinStyle.NormalFocus, False, -1)
        Else
            lblMyFamilyMsg.Text = "התוכנה - סיפורי תמונות - לא נמצאה, נא התקן את התוכנה מחדש"
        End If
    End Sub
    ''' <summary>
    ''' No program is started here; the label only gets a fixed Hebrew notice.
    ''' </summary>
    Private Sub BtnMyMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMyMap.Click
        lblMyFamilyMsg.Text = "בקרוב"
    End Sub
    Private Sub BtnPrivateStory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrivateStory.Click
        lblMyFamilyMsg.Text = ""
        Dim MyFamilyApps As String = FBMyFamilyFilesLocation & "\privateStory.exe"
        If File.Exists(MyFamilyApps) Then
            PnlMyFamilyApps.Visible = False
            MyFamilyApps = FBMyFamilyFilesLocation & "\privateStory.exe IsorFam"
            Shell(MyFamilyApps, AppWinStyle.NormalFocus, False, -1)
        Else
            lblMyFamilyMsg.Text = "התוכנה - סיפורי משפחה  - לא נמצאה, נא התקן את התוכנה מחדש"
        End If
    End Sub
    Private Sub BtnMyFamilyAppsTopForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMyFamilyAppsTopForm.Click 'next
        lblMyFamilyMsg.Text = "בקרוב"
    End Sub
    ''' <summary>
    ''' The apps panel is reused to show application info. It is moved to a fixed spot, 220 by 275
    ''' pixels, and TlpAbout2 is placed inside it with a 10-pixel margin on each side (width and
    ''' height minus 20). TlpMyFamilyApps is hidden so only the about table shows.
    ''' </summary>
    Private Sub BtnAbout2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAbout2.Click
        tmrMessageStop()
        ShowAppInfo()
        With PnlMyFamilyApps
            .Top = 0
            .Left = 100
            .Height = 275
            .Width = 220
            .Visible = True
        End With
        With TlpAbout2
            .Top = 10
            .Left = 10
            .Height = PnlMyFamilyApps.Height - 20
            .Width = PnlMyFamilyApps.Width - 20
            .Visible = True
        End With
        TlpMyFamilyApps.Visible = False
    End Sub
#End Region
#Region "Hide Panels in Top form"
    ''' <summary>
    ''' A click on the tab control closes the apps panel, and any mouse movement over it hides the
    ''' events panel.
    ''' </summary>
    Private Sub TabControl1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabControl1.MouseClick
        PnlMyFamilyApps.Visible = False
    End Sub
    Private Sub TabControl1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabControl1.MouseMove
        PnlEvents.Visible = False
    End Sub
    Private Sub PnlControl_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PnlHide()
    End Sub
    Private Sub PnlControl_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub
    Private Sub TlpSettings_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpSettings.Paint
    End Sub
#End Region
#Region "Help Click"
    ''' <summary>
    ''' Starts the help executable from AppPath with the argument "IsorFB". When the file is
    ''' missing, msgStr gets a message only for aLang "Heb" or "Eng"; any other language leaves
    ''' msgStr as it was before messageOnTop shows it.
    ''' </summary>
    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        tmrMessageStop()
        PnlHide()
        Dim MyFamilyApps As String = varaiables.AppPath & "\FamilyBookProHelp.exe"
        If File.Exists(MyFamilyApps) Then
            MyFamilyApps = varaiables.AppPath & "\FamilyBookProHelp.exe IsorFB"
            Shell(MyFamilyApps, AppWinStyle.NormalFocus, False, -1)
        Else
            If varaiables.aLang = "Heb" Then
                varaiables.msgStr = "תוכנת העזרה לא נמצאה, נא התקן את התוכנה מחדש"
            End If
            If varaiables.aLang = "Eng" Then
                varaiables.msgStr = "Help Application was not Found. Please Reinstall FamilyBook Application"
            End If
            messageOnTop()
        End If
    End Sub
    Private Sub BtnHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHelp.MouseEnter
        PnlHide()
    End Sub
#End Region
#Region "3 buttons"
    Private Sub BtnUserPasswordShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Resumes MP3 playback and hides the mute button itself.
    ''' </summary>
    Private Sub BtnMute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMute.Click
        frmMp3.Mp3Play()
        BtnMute.Visible = False
    End Sub
#End Region
#Region "Link Buttons"
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' On Error Resume Next ignores any failure to start the system's default handler for the
        ' link, so the form does not raise an error.
        On Error Resume Next
        System.Diagnostics.Process.Start("Mailto:contact@heritage-notes.example")
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        System.Diagnostics.Process.Start("http://heritage-notes.example")
    End Sub
#End Region
#Region "Print Family trees using pictureBox"
    Private Sub GetPicturesExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetPicturesExport.Click
        tmrMessageStop()
        ' Only the license statuses "yeEdit", "full" and "yeView" pass this check; any other value
        ' shows the no-license message and returns before anything is set.
        If licenseStatus = "yeEdit" Or licenseStatus = "full" Or licenseStatus = "yeView" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        PnlHide()
        ' The current family number and the "FamilyTree" focus value are set before the loader
        ' dialog opens.
        pp_StrCFamNum = cFamNum
        FormFocusLoader = "FamilyTree"
        frmLoaderShow()
    End Sub
    Private Sub frmLoaderShow()
        tmrMessageStop()
        With loader
            ' In VB, And binds tighter than Or, so the condition reads "Heb" Or ("Eng" And
            ' aLangRtl). Hebrew is always right-to-left, and English is right-to-left only when
            ' aLangRtl is true.
            If aLang = "Heb" Or aLang = "Eng" And aLangRtl = True Then
                .RightToLeft = System.Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = System.Windows.Forms.RightToLeft.No
            End If
            .ShowDialog()
        End With
    End Sub
#End Region
#Region "Trackbar Sound"
    ''' <summary>
    ''' Each scroll step stops the message timer and hands the new volume to the MP3 form.
    ''' </summary>
    Private Sub TrackBar1_Scroll_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        tmrMessageStop()
        frmMp3.ChangeVolume()
    End Sub
    Private Sub Label2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDeployDateShowTop.Click
    End Sub
#End Region
#Region "WebBrowser Blog"
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
    End Sub
#End Region
#Region "Load All License strings"
    Private Sub lblLicStr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLicStr.Click
    End Sub
#End Region
#Region "Next Month Events button Click"
    ''' <summary>
    ''' Each click moves the events view one month further ahead. difColor then turns the date
    ''' labels red, because the offset is now at least 1.
    ''' </summary>
    Private Sub BtnEventNext_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEventNext.Click
        EventMonthPlus = EventMonthPlus + 1
        varaiables.EventMonthPlusStus = "Plus"
        difColor()
        loadEventsDifferentMonth()
        ShowNextDates()
        loadEvents()
    End Sub
    ''' <summary>
    ''' Blue marks the current month (offset 0), and red marks any later month.
    ''' </summary>
    Private Sub difColor()
        If EventMonthPlus = 0 Then
            LblCurrentHebDate.ForeColor = System.Drawing.Color.Blue
            LblCurrentEngDate.ForeColor = System.Drawing.Color.Blue
        Else
            LblCurrentHebDate.ForeColor = System.Drawing.Color.Red
            LblCurrentEngDate.ForeColor = System.Drawing.Color.Red
        End If
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Any change to the password text reveals the show-password and password buttons. ChkHol
    ''' appears only when UserLicense is "MyFamily".
    ''' </summary>
    Private Sub txtPassword_TextChanged_5(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        If UserLicense = "MyFamily" Then
            ChkHol.Visible = True
        End If
        'license part
        BtnUserPasswordShow.Visible = True
        BtnPassword.Visible = True
    End Sub
    Private Sub ChkHol_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkHol.CheckedChanged
        ' The prompt changes only when the box is checked and a password has been typed.
        ' Unchecking it does not restore the earlier prompt.
        If ChkHol.Checked = True And txtPassword.Text <> "" Then
            lblEnterPassword.Text = "לחץ על התחל"
        End If
    End Sub
    Private Sub BtnUserPasswordShow_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUserPasswordShow.Click
        ' This switch works one way only: it unmasks the password when the mask is "*" and never
        ' masks it again.
        If txtPassword.PasswordChar = "*" Then
            txtPassword.PasswordChar = ""
        End If
    End Sub
    Private Sub PnlMyFamilyApps_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlMyFamilyApps.Paint
    End Sub
    '******************************************Print Page
    Private Sub printAll()
        tmrMessageStop()
        ppd.Document = pd
        ppd.WindowState = FormWindowState.Maximized
        ppd.ShowDialog()
    End Sub
#Region "New Print Code"
    ''' <summary>
    ''' Draws the pictures in TlpTop's columns 0 and 1 row by row. Each picture keeps its vertical
    ''' offset from baseY, shifted to a 50-pixel margin. A picture in column 1 also keeps its own
    ''' Left offset. Example: with baseY 100, a picture at Top 300 is drawn at y = 50 + 300 - 100 =
    ''' 250.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        Dim xStart As Integer = 50
        Dim yStart As Integer = 50
        ' Static keeps the row value between PrintPage calls, so the next page resumes where the
        ' last one stopped.
        Static row As Integer = 0
        Dim baseY As Integer
        ' Rows with no PictureBox in either column are skipped. The row's position and height come
        ' from the column 0 picture when there is one, otherwise from the column 1 picture.
        For i As Integer = row To TlpTop.RowCount - 1
            Dim ctr1 = TlpTop.GetControlFromPosition(0, i)
            Dim ctr2 = TlpTop.GetControlFromPosition(1, i)
            Dim pb1 = TryCast(ctr1, PictureBox)
            Dim pb2 = TryCast(ctr2, PictureBox)
            '  המקרה שאין תמונות- מדלגים
            If pb1 Is Nothing AndAlso pb2 Is Nothing Then Continue For
            '  קביעת נקודת ההתחלה- קצה עליון של השורה הראשונה שמכילה תמונה
            If i = row Then
                baseY = If(pb1 IsNot Nothing, pb1.Top, pb2.Top)
            End If
            '  המיקום עבור השורה הנוכחית יחסית לנקודת ההתחלה
            Dim rTop As Integer = If(pb1 IsNot Nothing, pb1.Top, pb2.Top)
            Dim rHeight As Integer = If(pb1 IsNot Nothing, pb1.Height, pb2.Height)
            '  המקרה שאין מקום
            If yStart + rTop - baseY + rHeight > pd.DefaultPageSettings.Bounds.Bottom Then
                e.HasMorePages = True
                row = i
                Exit Sub
            End If
            '  הדפסה
            If pb1 IsNot Nothing AndAlso pb1.Image IsNot Nothing Then
                e.Graphics.DrawImage(pb1.Image,
                   New Rectangle(xStart, yStart + pb1.Top - baseY,
                      pb1.Width, pb1.Height))
            End If
            If pb2 IsNot Nothing AndAlso pb2.Image IsNot Nothing Then
                e.Graphics.DrawImage(pb2.Image,
                   New Rectangle(xStart + pb2.Left, yStart + pb2.Top - baseY,
                      pb2.Width, pb2.Height))
            End If
        Next
        ' Setting row back to 0 once every row has printed makes the next print or preview start
        ' from the top.
        row = 0
    End Sub
#End Region
    Private Sub TlpAction_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpAction.Paint

    End Sub
    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Scales the family panels by TrackBar2's value divided by 100, so a value of 80 gives a
    ''' factor of 0.8. Values of 2 or less return early, but only after trckbarValue has already
    ''' been updated.
    ''' </summary>
    Private Sub trackNewValSeq()
        Dim i As Integer
        Dim cCount As Integer
        Dim setH As Integer = PnlSet.Height
        Dim setW As Integer = PnlSet.Width
        trckbarValue = CSng(TrackBar2.Value)
        trckbarValue = trckbarValue / 100
        If TrackBar2.Value <= 2 Then
            Exit Sub
        End If
        ' The new panel size is the current PnlSet size times the factor, and PnlSetWL centers it
        ' horizontally. Example: a panel 1000 wide and 500 high at 0.8 gives 800 by 400, with a
        ' left offset of (1000 - 800) / 2 = 100.
        PnlSetH = CInt(setH * trckbarValue)
        PnlSetW = CInt(setW * trckbarValue)
        PnlSetWL = CInt((PnlSet.Width - PnlSetW) / 2)
        ' tlpFam panels are resized only when SetSize is "Seq"; the font, row and visibility
        ' changes below apply either way.
        If SetSize = "Seq" Then
            For i = tlpFamUp To tlpFamDown
                tlpFam(i).Width = (PnlSetW)
                tlpFam(i).Height = PnlSetH
            Next i
        End If
        Dim j As Integer
        Dim x As Integer
        Dim y As Integer
        Dim famCols As Integer
        cCount = 0
        For j = tlpFamUp To tlpFamDown
            ' The name checks only touch a control whose Name matches the pattern built from its
            ' indices. Fonts scale from the stored base sizes multiplied by the factor.
            If lblParentNameX(j).Name = "lblParentName" & j Then
                lblParentNameX(j).Font = New System.Drawing.Font("Tahoma", CSng(lblParentNameXFontSize * trckbarValue), System.Drawing.FontStyle.Bold)
            End If
            ' Detail is shown or hidden by threshold. Parent dates appear above 0.9, next buttons
            ' above 0.8, and child labels above 0.9. Hiding skips the name checks, but showing
            ' requires them.
            If trckbarValue > 0.9 Then
                If lblParentDateX(j).Name = "lblParentDate" & j Then
                    lblParentDateX(j).Font = New System.Drawing.Font("Tahoma", CSng(lblParentDateXFontSize * trckbarValue), System.Drawing.FontStyle.Bold)
                    lblParentDateX(j).Visible = True
                End If
            Else
                lblParentDateX(j).Visible = False
            End If
            famCols = TlpC(j).ColumnCount
            ' From 0.9 up, the tall row layouts are used and give more height to the lower rows.
            ' Below 0.9, the layouts favor the top rows. Each set adds up to 100 percent, for
            ' example 14 + 44 + 42 in tlpSet.
            If trckbarValue >= 0.9 Then
                For i = 0 To (tlpSet(j).RowCount - 1)
                    If i = 0 Then
                        tlpSet(j).RowStyles.Item(i).SizeType = SizeType.Percent
                        tlpSet(j).RowStyles.Item(i).Height = 14
                    End If
                    If i = 1 Then
                        tlpSet(j).RowStyles.Item(i).SizeType = SizeType.Percent
                        tlpSet(j).RowStyles.Item(i).Height = 44
                    End If
                    If i = 2 Then
                        tlpSet(j).RowStyles.Item(i).SizeType = SizeType.Percent
                        tlpSet(j).RowStyles.Item(i).Height = 42
                    End If
                Next i
                For x = 0 To (TlpT(j).RowCount - 1)
                    With TlpT(j).RowStyles.Item(x)
                        If x = 0 Then
                            .SizeType = SizeType.Percent
                            .Height = 80
                        End If
                        If x = 1 Then
                            .SizeType = SizeType.Percent
                            .Height = 20
                        End If
                    End With
                Next
                For y = 0 To (TlpC(j).RowCount - 1)
                    With TlpC(j).RowStyles.Item(y)
                        If y = 0 Then
                            .SizeType = SizeType.Percent
                            .Height = 85
                        End If
                        If y = 1 Then
                            .SizeType = SizeType.Percent
                            .Height = 5
                        End If
                        If y = 2 Then
                            .SizeType = SizeType.Percent
                            .Height = 15
                        End If
                    End With
                Next
                For row As Integer = 0 To (TlpP(j).RowCount - 1)
                    With TlpP(j).RowStyles.Item(row)
                        If row = 0 Then
                            .SizeType = SizeType.Percent
                            .Height = 93
                        End If
                        If row = 1 Then
                            .SizeType = SizeType.Percent
                            .Height = 7
                        End If
                    End With
                Next row
            Else
                For i = 0 To (tlpSet(j).RowCount - 1)
                    If i = 0 Then
                        tlpSet(j).RowStyles.Item(i).SizeType = SizeType.Percent
                        tlpSet(j).RowStyles.Item(i).Height = 16
                    End If

                    If i = 1 Then
                        tlpSet(j).RowStyles.Item(i).SizeType = SizeType.Percent
                        tlpSet(j).RowStyles.Item(i).Height = 40
                    End If

                    If i = 2 Then
                        tlpSet(j).RowStyles.Item(i).SizeType = SizeType.Percent
                        tlpSet(j).RowStyles.Item(i).Height = 44
                    End If
                Next i
                For x = 0 To (TlpT(j).RowCount - 1)
                    With TlpT(j).RowStyles.Item(x)
                        If x = 0 Then
                            .SizeType = SizeType.Percent
                            .Height = 95
                        End If
                        If x = 1 Then
                            .SizeType = SizeType.Percent
                            .Height = 5
                        End If
                    End With
                Next
                For y = 0 To (TlpC(j).RowCount - 1)

                    With TlpC(j).RowStyles.Item(y)
                        ' Below 0.7, TlpC gives 25 percent to its third row instead of 20, and its
                        ' middle row is 0 in both cases.
                        If trckbarValue < 0.7 Then
                            If y = 0 Then
                                .SizeType = SizeType.Percent
                                .Height = 75
                            End If
                            If y = 1 Then
                                .SizeType = SizeType.Percent
                                .Height = 0
                            End If
                            If y = 2 Then
                                .SizeType = SizeType.Percent
                                .Height = 25
                            End If
                        Else
                            If y = 0 Then
                                .SizeType = SizeType.Percent
                                .Height = 80
                            End If
                            If y = 1 Then
                                .SizeType = SizeType.Percent
                                .Height = 0
                            End If
                            If y = 2 Then
                                .SizeType = SizeType.Percent
                                .Height = 20
                            End If
                        End If
                    End With
                Next
                For row As Integer = 0 To (TlpP(j).RowCount - 1)
                    With TlpP(j).RowStyles.Item(row)
                        If row = 0 Then
                            .SizeType = SizeType.Percent
                            .Height = 99
                        End If
                        If row = 1 Then
                            .SizeType = SizeType.Percent
                            .Height = 1
                        End If
                    End With
                Next row
            End If
            '*BtnX
            Dim n As Integer
            Dim s1 As Integer = 1
            Dim s2 As Integer = m_StrChildNumX(j)
            ' Children are visited in up to two passes. The first goes from 1 to
            ' m_StrChildNumX(j). If the loop variable then ends at 20 or below, a second pass
            ' covers 21 and 22. Example: with 3 children, n ends at 4, so indexes 21 and 22 are
            ' visited next, and n then ends at 23, which stops the loop. With 20 children, n ends
            ' at 21 and there is no second pass.
            While s1 <> -1
                For n = s1 To s2   '1 to ChildNumX(j)
                    If arrBtnX(n, j).Name = "Btn" & n & "," & j Then
                        arrBtnX(n, j).Font = New System.Drawing.Font("Tahoma", CSng(arrBtnXFontSize * trckbarValue), System.Drawing.FontStyle.Bold)
                    End If
                    If trckbarValue > 0.8 Then
                        If arrBtnNextX(n, j).Name = "arrBtnNextX" & n & j Then
                            arrBtnNextX(n, j).Visible = True
                        End If
                    Else
                        arrBtnNextX(n, j).Visible = False
                    End If
                    If arrLblX(n, j).Name = "Lbl" & n & "," & j Then
                        If trckbarValue > 0.9 Then
                            arrLblX(n, j).Visible = True
                        Else
                            arrLblX(n, j).Visible = False
                        End If
                    End If
                Next n
                If n > 20 Then
                    s1 = -1 '---At max s1 = -1 For Stoping the loop
                Else
                    s1 = 21 '---Second pass over 21 and 22, then s1 = -1 stops the loop
                    s2 = 22
                End If
            End While
            ' Each family panel is stacked one scaled height below the last, at the centered left
            ' offset. The first is at y = 0, the second at PnlSetH, and so on. PnlSet then grows
            ' to hold all of them.
            cCount = cCount + 1
            tlpFam(j).Location = New Point(PnlSetWL, (PnlSetH * (cCount - 1)))
        Next j
        PnlSet.Height = PnlSetH * (cCount)
        ' SeqStatus changes only from "show" to "change"; any other value is left as it is.
        If SeqStatus = "show" Then
            SeqStatus = "change"
        End If
        CheckStatus()
    End Sub
    ''' <summary>
    ''' Either map or sequence status "change" enables both save buttons. This routine never
    ''' disables them.
    ''' </summary>
    Private Sub CheckStatus()
        If MapStatus = "change" Or SeqStatus = "change" Then
            BtnSaveMap.Enabled = True
            BtnSaveAsMap.Enabled = True
        End If
    End Sub

End Class
