' Prepares the main window at startup: it sizes the form to the primary screen, applies
' language-dependent tooltips and prompts, and fills the view, date, language and picture-timing
' combo boxes and the family list columns. Form1_Load drives the order. It hides the form while
' size and layout are set, shows it, fills the controls, and only at the end attaches the combo
' SelectedIndexChanged handlers. Almost everything is read from the shared varaiables module
' (aLang, SetSize, DateSyntaxInt, licenseStatus, ShowHebDates), which Load also fills with screen
' sizes. A close started by the user ends the whole process.
Imports System.Math
Imports System.Windows.Forms
Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses tooltip text by comparing aLang to "Heb" or "Eng" exactly. Any other value,
    ''' including the "Eng-RTL" choice offered in CmbSetLang, leaves every tooltip as it was.
    ''' Calling this again after a language change replaces the earlier texts, because SetToolTip
    ''' overwrites a control's previous tooltip.
    ''' </summary>
    Private Sub LoadToolTip()
        If varaiables.aLang = "Heb" Then
            Me.ToolTip1.SetToolTip(Me.BtnUserPasswordShow, "הצג סיסמא")
            Me.ToolTip1.SetToolTip(Me.GetScreenshot, "צילום מסך")
            Me.ToolTip1.SetToolTip(Me.GetPictureCopy, "ייצוא תמונות המשפחה לתיקיה")
            Me.ToolTip1.SetToolTip(Me.GetPicturesExport, "ייצוא תמונות המשפחה למצגת")
            Me.ToolTip1.SetToolTip(Me.GetPicturesChange, "החלף תמונות בני משפחה")
            Me.ToolTip1.SetToolTip(Me.BtnAddFamily, "הוספת משפחה ללא קישור")
            Me.ToolTip1.SetToolTip(Me.BtnDeleteFamily, "מחיקת משפחה")
            Me.ToolTip1.SetToolTip(Me.BtnSettings, "הגדרות")
            Me.ToolTip1.SetToolTip(Me.BtnEmailSettings, "הגדרות דואר")
            Me.ToolTip1.SetToolTip(Me.BtnHelp, "עזרה")
            Me.ToolTip1.SetToolTip(Me.BtnAbout, "מידע על התוכנה")
            Me.ToolTip1.SetToolTip(Me.BtnDeployFamily, "הפצת התוכנה לאחרים לצפייה בלבד")
            Me.ToolTip1.SetToolTip(Me.BtnManageData, "ניהול נתונים")
            Me.ToolTip1.SetToolTip(Me.BtnManageFiles, "ניהול קבצים")
            Me.ToolTip1.SetToolTip(Me.BtnBackup, "גיבוי")
            Me.ToolTip1.SetToolTip(Me.BtnLicense2, "רישוי")
            Me.ToolTip1.SetToolTip(Me.BtnShowVid, "וידאו")
            Me.ToolTip1.SetToolTip(Me.BtnShowPic, "תמונות")
            Me.ToolTip1.SetToolTip(Me.btnShowHistory, "הסטוריה")
            Me.ToolTip1.SetToolTip(Me.btnCreateTree, "ייצוא לעץ משפחתי")
            Me.ToolTip1.SetToolTip(Me.btnCreateFamilyTree, "ייצוא משפחה לעץ")
            Me.ToolTip1.SetToolTip(Me.BtnCalendar, "לוח שנה")
            Me.ToolTip1.SetToolTip(Me.BtnYearCalendar, "אירועי שנה")
            Me.ToolTip1.SetToolTip(Me.btnShowReports, "הפקת דוחות")
            Me.ToolTip1.SetToolTip(Me.BtnMyFamilyApps, "תוכנות של המשפחה")
            Me.ToolTip1.SetToolTip(Me.BtnEditHomePage, "תצוגת דף הבית")
            Me.ToolTip1.SetToolTip(Me.BtnVideoClose, "סגור חלון וידאו")
            Me.ToolTip1.SetToolTip(Me.BtnVidBig, "הצג חלון וידאו גדול")
            Me.ToolTip1.SetToolTip(Me.BtnPicClose, "סגור חלון תמונות משפחה")
            ' BtnVideoClose and BtnVidBig are set twice in this branch, so the later call decides
            ' the text shown; the same holds for BtnChangeColor.
            Me.ToolTip1.SetToolTip(Me.BtnVideoClose, "סגור חלון וידאו משפחתי")
            Me.ToolTip1.SetToolTip(Me.BtnPicStartFam, "הרץ או עצור תמונות משפחה")
            Me.ToolTip1.SetToolTip(Me.BtnVidBig, "הצג וידאו במסך גדול")
            Me.ToolTip1.SetToolTip(Me.cmbView, "הצג בגודל שונה")
            Me.ToolTip1.SetToolTip(Me.CmbDatesShow, "הצג תאריך בפורמט שונה")
            Me.ToolTip1.SetToolTip(Me.CmbSetView, "הצג פקדים עם טקסט או צלמית")
            Me.ToolTip1.SetToolTip(Me.CmbSetLang, "הצג בשפה אחרת")
            Me.ToolTip1.SetToolTip(Me.cmbPicReplaceTime, "תזמון החלפת תמונות")
            Me.ToolTip1.SetToolTip(Me.BtnChangeColor, "שנה צבעי רקע")
            Me.ToolTip1.SetToolTip(Me.BtnEventPrevios, "החודש הקודם")
            Me.ToolTip1.SetToolTip(Me.BtnEventNext, "החודש הבא")
            Me.ToolTip1.SetToolTip(Me.BtnThisMonth, "אירועי החודש")
            Me.ToolTip1.SetToolTip(Me.btnHebEvents, "אירועי החודש לפי תאריך עברי")
            Me.ToolTip1.SetToolTip(Me.btnEngEvents, "אירועי החודש לפי תאריך לועזי")
            Me.ToolTip1.SetToolTip(Me.btnMemoryHebEvents, "אזכרות לחודש לפי תאריך עברי")
            Me.ToolTip1.SetToolTip(Me.btnMemoryEngEvents, "אזכרות לחודש לפי תאריך לועזי")
            Me.ToolTip1.SetToolTip(Me.BtnExcel, "יצא לאקסל")
            Me.ToolTip1.SetToolTip(Me.BtnChangeColor, "שנה צבע")
            Me.ToolTip1.SetToolTip(Me.BtnValueUp, "הגדל")
            Me.ToolTip1.SetToolTip(Me.BtnValueMinus, "הקטן")
            ' The map and sequence modes share the same buttons, so SetSize picks which wording
            ' they get. If SetSize is neither "Map" nor "Seq", these buttons keep any tooltip they
            ' already had.
            If varaiables.SetSize = "Map" Then
                Me.ToolTip1.SetToolTip(Me.BtnSaveMap, "שמור מפה")
                Me.ToolTip1.SetToolTip(Me.BtnSaveAsMap, "שמור מפה בשם אחר")
                Me.ToolTip1.SetToolTip(Me.BtnOpenMap, "פתח מפה שמורה")
                Me.ToolTip1.SetToolTip(Me.BtnSeqPrintScreen, "צילום מסך")
                Me.ToolTip1.SetToolTip(Me.BtnRestoreSize, "שיחזור גודל")
                Me.ToolTip1.SetToolTip(Me.BtnChangeColorMap, "שינוי צבע")
                Me.ToolTip1.SetToolTip(Me.BtnMultiSelectCancel, "Esc")
            End If
            If varaiables.SetSize = "Seq" Then
                Me.ToolTip1.SetToolTip(Me.BtnSaveMap, "שמור רצף")
                Me.ToolTip1.SetToolTip(Me.BtnSaveAsMap, "שמור רצף בשם אחר")
                Me.ToolTip1.SetToolTip(Me.BtnOpenMap, "פתח רצף שמור")
                Me.ToolTip1.SetToolTip(Me.BtnSeqPrintScreen, "צילום מסך")
                Me.ToolTip1.SetToolTip(Me.BtnRestoreSize, "שיחזור גודל")
                Me.ToolTip1.SetToolTip(Me.BtnChangeColorMap, "שינוי צבע")
                Me.ToolTip1.SetToolTip(Me.BtnMultiSelectCancel, "Esc")
            End If
        End If
        ' Mirrors the Hebrew branch control for control, including the double-set buttons, so both
        ' languages cover the same controls.
        If varaiables.aLang = "Eng" Then
            Me.ToolTip1.SetToolTip(Me.BtnUserPasswordShow, "Show Password")
            Me.ToolTip1.SetToolTip(Me.GetScreenshot, "Print Screen")
            Me.ToolTip1.SetToolTip(Me.GetPictureCopy, "Export Family Pictures to Folder")
            Me.ToolTip1.SetToolTip(Me.GetPicturesExport, "Export Family Pictures to PowerPoint")
            Me.ToolTip1.SetToolTip(Me.GetPicturesChange, "Change Pictures")
            Me.ToolTip1.SetToolTip(Me.BtnAddFamily, "Add Family without a Link")
            Me.ToolTip1.SetToolTip(Me.BtnDeleteFamily, "Delete a Family")
            Me.ToolTip1.SetToolTip(Me.BtnSettings, "Settings")
            Me.ToolTip1.SetToolTip(Me.BtnEmailSettings, "E-Mail Settings")
            Me.ToolTip1.SetToolTip(Me.BtnHelp, "Help")
            Me.ToolTip1.SetToolTip(Me.BtnAbout, "Inforamtion About the Application")
            Me.ToolTip1.SetToolTip(Me.BtnDeployFamily, "Deploy to others in View mode only")
            Me.ToolTip1.SetToolTip(Me.BtnManageData, "Data Manage")
            Me.ToolTip1.SetToolTip(Me.BtnManageFiles, "Files Manage")
            Me.ToolTip1.SetToolTip(Me.BtnBackup, "Backup")
            Me.ToolTip1.SetToolTip(Me.BtnLicense2, "License")
            Me.ToolTip1.SetToolTip(Me.BtnShowVid, "Video")
            Me.ToolTip1.SetToolTip(Me.BtnShowPic, "Pictures")
            Me.ToolTip1.SetToolTip(Me.btnShowHistory, "History")
            Me.ToolTip1.SetToolTip(Me.btnCreateTree, "Export to Family Tree")
            Me.ToolTip1.SetToolTip(Me.btnCreateFamilyTree, "Export a Family to Tree")
            Me.ToolTip1.SetToolTip(Me.BtnCalendar, "Calendar")
            Me.ToolTip1.SetToolTip(Me.BtnYearCalendar, "Year Event")
            Me.ToolTip1.SetToolTip(Me.btnShowReports, "Create a Reports")
            Me.ToolTip1.SetToolTip(Me.BtnMyFamilyApps, "Family Applications")
            Me.ToolTip1.SetToolTip(Me.BtnEditHomePage, "Home Page Settings")
            Me.ToolTip1.SetToolTip(Me.BtnVideoClose, "Close Video Panel")
            Me.ToolTip1.SetToolTip(Me.BtnVidBig, "Show Video in Big Panel")
            Me.ToolTip1.SetToolTip(Me.BtnPicClose, "Close Family Pictures")
            Me.ToolTip1.SetToolTip(Me.BtnVideoClose, "Close Family Video")
            Me.ToolTip1.SetToolTip(Me.BtnPicStartFam, "Run or Stop Family Pictures")
            Me.ToolTip1.SetToolTip(Me.BtnVidBig, "Show Video in Big Screen")
            Me.ToolTip1.SetToolTip(Me.cmbView, "Show In Different Size")
            Me.ToolTip1.SetToolTip(Me.CmbDatesShow, "Show Date in a Different Format")
            Me.ToolTip1.SetToolTip(Me.CmbSetView, "Show Controls with Text or Icons")
            Me.ToolTip1.SetToolTip(Me.CmbSetLang, "Choose Different Language")
            Me.ToolTip1.SetToolTip(Me.cmbPicReplaceTime, "Replace Picture Timing")
            Me.ToolTip1.SetToolTip(Me.BtnChangeColor, "Change Color")
            Me.ToolTip1.SetToolTip(Me.BtnEventPrevios, "Previus Month Events")
            Me.ToolTip1.SetToolTip(Me.BtnEventNext, "Next Month Events")
            Me.ToolTip1.SetToolTip(Me.BtnThisMonth, "This Month Events")
            Me.ToolTip1.SetToolTip(Me.btnHebEvents, "Month Events by Hebrew Dates")
            Me.ToolTip1.SetToolTip(Me.btnEngEvents, "Month Events by Gregorien Dates")
            Me.ToolTip1.SetToolTip(Me.btnMemoryHebEvents, "Memory Dates By Hebrew Dates")
            Me.ToolTip1.SetToolTip(Me.btnMemoryEngEvents, "Memory Dates By Gregorien Dates")
            Me.ToolTip1.SetToolTip(Me.BtnExcel, "Export List to Excel")
            Me.ToolTip1.SetToolTip(Me.BtnChangeColor, "Change Color")
            Me.ToolTip1.SetToolTip(Me.BtnValueUp, "Larger")
            Me.ToolTip1.SetToolTip(Me.BtnValueMinus, "Smaller")
            If varaiables.SetSize = "Map" Then
                Me.ToolTip1.SetToolTip(Me.BtnSaveMap, "Save Map")
                Me.ToolTip1.SetToolTip(Me.BtnSaveAsMap, "Save Map as")
                Me.ToolTip1.SetToolTip(Me.BtnOpenMap, "Open Map")
                Me.ToolTip1.SetToolTip(Me.BtnSeqPrintScreen, "Print Screen")
                Me.ToolTip1.SetToolTip(Me.BtnRestoreSize, "Restore Size")
                Me.ToolTip1.SetToolTip(Me.BtnChangeColorMap, "Change Color")
                Me.ToolTip1.SetToolTip(Me.BtnMultiSelectCancel, "Esc")
            End If
            If varaiables.SetSize = "Seq" Then
                Me.ToolTip1.SetToolTip(Me.BtnSaveMap, "Save Seq")
                Me.ToolTip1.SetToolTip(Me.BtnSaveAsMap, "Save Seq as")
                Me.ToolTip1.SetToolTip(Me.BtnOpenMap, "Open Seq")
                Me.ToolTip1.SetToolTip(Me.BtnSeqPrintScreen, "Print Screen")
                Me.ToolTip1.SetToolTip(Me.BtnRestoreSize, "Restore Size")
                Me.ToolTip1.SetToolTip(Me.BtnChangeColorMap, "Change Color")
                Me.ToolTip1.SetToolTip(Me.BtnMultiSelectCancel, "Esc")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Only a user-initiated close calls End, which stops the process at once without raising
    ''' closing events on other forms. Other close reasons, such as a call to Application.Exit or a
    ''' system shutdown, follow the normal close path.
    ''' </summary>
    Private Sub frmTop_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            End
        End If
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Hide() 'Hide from  downloading fimes from themes computers
        frmFirst.Dispose()
        ' Bounds.Right equals the width here because the primary screen's bounds start at 0,0. The
        ' height keeps only 95 percent. Example: on 1920x1080, WReso = 1920 and HReso =
        ' 1080*95/100 = 1026.
        varaiables.WReso = Screen.PrimaryScreen.Bounds.Right
        varaiables.HReso = Screen.PrimaryScreen.Bounds.Bottom * 95 / 100
        ' Ratios against a 1024x768 base. For 1920x1026 they are 1.875 and about 1.336, which
        ' other code can use to scale sizes.
        varaiables.WResoRetio = varaiables.WReso / 1024
        varaiables.HResoRetio = varaiables.HReso / 768
        Me.Location = New Point(0, 0)
        Me.Size = New Size(varaiables.WReso, varaiables.HReso)
        Status = "Show"
        Me.TlpStart.Dock = DockStyle.Fill
        TplTopShowStatus()
        Me.TlpTop.Visible = True
        ' tlpTopTop is pinned to the corner and stretched to the client area after the form size
        ' above is applied, so it uses the final ClientSize.
        Me.tlpTopTop.Location = New Point(0, 0)
        Me.tlpTopTop.Size = New Size(Me.ClientSize.Width, Me.ClientSize.Height)
        SetFormLang()
        ' Lets pending window messages, such as layout and paint, run before the form is shown.
        System.Windows.Forms.Application.DoEvents()
        Me.Show()
        LoadToolTip()
        cmbViewSet()
        ' The values 0 through 9 are added as integers, and the text starts at 3.
        For i As Integer = 0 To 9
            Me.cmbPicReplaceTime.Items.Add(i)
        Next
        Me.cmbPicReplaceTime.Text = "3"
        If varaiables.aLang = "Heb" Then
            CmbSetView.Text = "צלמית"
        Else
            CmbSetView.Text = "Icon"
        End If
        ' The text is set from aLang before any items exist. The list always offers Eng and
        ' Eng-RTL, and offers Heb only while NoHeb is False.
        Me.CmbSetLang.Text = varaiables.aLang
        Me.CmbSetLang.Items.Add("Eng")
        If varaiables.NoHeb = False Then
            Me.CmbSetLang.Items.Add("Heb")
        End If
        Me.CmbSetLang.Items.Add("Eng-RTL")
        ' Only a first run with no password set changes the prompt, and only for Heb or Eng. Under
        ' Eng-RTL the label keeps its designer text.
        If varaiables.PasswordIsSet = False Then
            If varaiables.aLang = "Heb" Then
                Me.lblEnterPassword.Text = "בהפעלה ראשונה קבע סיסמא לכניסה לתוכנה"
            End If
            If varaiables.aLang = "Eng" Then
                Me.lblEnterPassword.Text = "Set Your Password First"
            End If
        End If
        If varaiables.aLang = "Eng" Then Me.BtnAbout.Left = 0
        If varaiables.UserLicense = "MyFamily" Then
            MyFamilySettings()
        End If
        ' The view-only build reads its deployment settings before BlockToViewOnly hides the
        ' license button.
        If varaiables.lblAppStr = "FamilyBookView" Then
            varaiables.GetDeploySettings()
            BlockToViewOnly()
        End If
        ShowAppInfo()
        LoadListViewColumns()
        varaiables.FormFocus = "Password"
        EventChange = True
        ' Rebuilds the view list a second time so it matches aLang and licenseStatus as they stand
        ' after the calls above.
        cmbViewSet()
        ' The sample text is chosen first, and then the list is rebuilt; both use DateSyntaxInt
        ' and ShowHebDates as they are now.
        CmbDatesShowText()
        CmbDatesShowAdd()
        If varaiables.ExcelAppExist = False Then
            Me.BtnExcel.Enabled = False
        End If
        ' MusicVolume must lie within the TrackBar's Minimum to Maximum range. An outside value
        ' makes the assignment throw ArgumentOutOfRangeException.
        Me.TrackBar1.Value = varaiables.MusicVolume
        DateFormatIndex = varaiables.DateSyntaxInt
        DateFormatIndexSet()
        ' The password box is hidden only when both conditions hold: a view-only build and a
        ' userPasswordMust of 0. In that case BtnPassword replaces it. Every other combination
        ' shows the password entry.
        If varaiables.lblAppStr = "FamilyBookView" And varaiables.userPasswordMust = 0 Then
            txtPassword.Visible = False
            lblEnterPassword.Visible = False
            BtnUserPasswordShow.Visible = False
            BtnPassword.Visible = True
        Else
            txtPassword.Visible = True
            lblEnterPassword.Visible = True
            BtnUserPasswordShow.Visible = True
            BtnPassword.Visible = False
        End If
        ' The box is first stretched over the client area and its font scaled, and only then given
        ' focus.
        Me.txtPass()
        txtPassword.Focus()

        'Handle Events
        AddHandler cmbView.SelectedIndexChanged, New EventHandler(AddressOf cmbView_SelectedIndexChanged)
        ' These subscriptions, like the one for cmbView just above, are added after every initial
        ' Text and Items assignment. That way the setup in this method does not reach these
        ' handlers through them.
        AddHandler CmbSetView.SelectedIndexChanged, New EventHandler(AddressOf CmbSetView_SelectedIndexChanged)
        AddHandler CmbDatesShow.SelectedIndexChanged, New EventHandler(AddressOf CmbDatesShow_SelectedIndexChanged)
        AddHandler CmbSetLang.SelectedIndexChanged, New EventHandler(AddressOf CmbSetLang_SelectedIndexChanged)
        ' Pending messages are processed before frmFirst is closed, so the main form is drawn by
        ' then.
        System.Windows.Forms.Application.DoEvents()
        frmFirst.Close()
    End Sub
    ''' <summary>
    ''' Stretches the password box over the whole client area, then scales its font so the measured
    ''' text height fills that height. It measures whatever text the box holds at this moment.
    ''' </summary>
    Private Sub txtPass()
        Me.txtPassword.Top = 0
        Me.txtPassword.Left = 0
        Me.txtPassword.Height = Me.ClientSize.Height
        Me.txtPassword.Width = Me.ClientSize.Width
        Dim fnt As Font = txtPassword.Font
        Dim g As Graphics = txtPassword.CreateGraphics()
        Dim myFormat As StringFormat
        myFormat = StringFormat.GenericTypographic
        ' A width of 0 means no wrapping. GenericTypographic leaves out the extra padding of the
        ' default format, so the measured height follows the glyphs more closely.
        Dim sz As SizeF = g.MeasureString(txtPassword.Text, txtPassword.Font, 0, myFormat)
        g.Dispose()
        Dim a As Single
        ' The ratio of client height to text height, in pixels, scales the point size. Example: a
        ' client height of 600, a measured height of 20 and a 9-point font give a = 30 and a
        ' 270-point font.
        a = Me.ClientSize.Height / sz.Height
        fnt = txtPassword.Font
        ' This Font constructor takes the size in points and the regular style, so only the family
        ' name and size carry over from the old font.
        ' An empty box measures 0 high, which would give an endless size: the font then stays.
        If sz.Height > 0 Then txtPassword.Font = New Font(fnt.Name, fnt.SizeInPoints * a)
    End Sub
    ''' <summary>
    ''' Hides BtnLicense, which is a different control from the BtnLicense2 that gets a tooltip
    ''' above.
    ''' </summary>
    Private Sub BlockToViewOnly()
        Me.BtnLicense.Visible = False
    End Sub
    ''' <summary>
    ''' Shows the sample that matches DateSyntaxInt. Values 0 to 2 are Gregorian samples, and 3 to 5
    ''' are Hebrew-calendar samples used only when ShowHebDates is the string "True". Any other
    ''' index, or 3 to 5 with Hebrew dates off, leaves the text unchanged.
    ''' </summary>
    Private Sub CmbDatesShowText()
        If varaiables.DateSyntaxInt = 0 Then Me.CmbDatesShow.Text = "01/01/2001"
        If varaiables.DateSyntaxInt = 1 Then Me.CmbDatesShow.Text = "2001"
        If varaiables.DateSyntaxInt = 2 Then Me.CmbDatesShow.Text = "1902-2001"
        If varaiables.ShowHebDates = "True" Then
            If varaiables.DateSyntaxInt = 3 Then Me.CmbDatesShow.Text = "ה' באייר תש''ח"
            If varaiables.DateSyntaxInt = 4 Then Me.CmbDatesShow.Text = "תשנ''ח"
            If varaiables.DateSyntaxInt = 5 Then Me.CmbDatesShow.Text = "תשנ''ח-תשל''ח"
        End If
    End Sub
    ''' <summary>
    ''' The items are rebuilt in the same order as the samples above, so item n matches
    ''' DateSyntaxInt n. With Hebrew dates off, the list has three items.
    ''' </summary>
    Private Sub CmbDatesShowAdd()
        Me.CmbDatesShow.Items.Clear()
        Me.CmbDatesShow.Items.Add("01/01/2001")
        Me.CmbDatesShow.Items.Add("2001")
        Me.CmbDatesShow.Items.Add("1902-2001")
        If varaiables.ShowHebDates = "True" Then
            Me.CmbDatesShow.Items.Add("ה' באייר תש''ח")
            Me.CmbDatesShow.Items.Add("תשנ''ח")
            Me.CmbDatesShow.Items.Add("תשנ''ח-תשל''ח")
        End If
    End Sub
    ''' <summary>
    ''' Clears and refills the view list for Heb or Eng, adding the sequence and map views only when
    ''' licenseStatus is "yeEdit" or "full". For any other aLang, such as "Eng-RTL", the list stays
    ''' empty after the clear.
    ''' </summary>
    Private Sub cmbViewSet()
        Me.cmbView.Items.Clear()
        If varaiables.aLang = "Heb" Then
            Me.cmbView.Text = "מלא"
            Me.cmbView.Items.Add("מלא")
            Me.cmbView.Items.Add("גדול")
            If varaiables.licenseStatus = "yeEdit" Or varaiables.licenseStatus = "full" Then
                Me.cmbView.Items.Add("רציף")
                Me.cmbView.Items.Add("מפה")
            End If
        End If
        If varaiables.aLang = "Eng" Then
            Me.cmbView.Text = "Full"
            Me.cmbView.Items.Add("Full")
            Me.cmbView.Items.Add("Big")
            If varaiables.licenseStatus = "yeEdit" Or varaiables.licenseStatus = "full" Then
                Me.cmbView.Items.Add("Seq")
                Me.cmbView.Items.Add("Map")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds four columns without clearing earlier ones; Load calls it once. The num, id and date
    ''' columns get width 0, so their values stay in each item's subitems but are not visible. Only
    ''' the third column, whose header is always Hebrew, is shown.
    ''' </summary>
    Private Sub LoadListViewColumns()
        Me.LstFamily.Columns.Add("num")
        Me.LstFamily.Columns.Add("id")
        Me.LstFamily.Columns.Add("בחר במשפחה להצגה")
        Me.LstFamily.Columns.Add("date")
        Me.LstFamily.Columns(0).Width = 0
        Me.LstFamily.Columns(1).Width = 0
        ' The width is 93 percent of the surrounding panel, converted to an integer. Example: a
        ' 400-pixel panel gives 372.
        Me.LstFamily.Columns(2).Width = Me.TlpFamilyList.Width * 0.93
        Me.LstFamily.Columns(3).Width = 0
        IsThereISFamilyCache()
    End Sub

End Class
