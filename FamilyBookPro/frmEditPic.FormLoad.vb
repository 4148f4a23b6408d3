' A picture editor for one user, family or couple: on load it stops the main window's actions,
' sizes itself to the screen, applies the selected colour and language, styles the grid and loads
' the matching rows of tbl_pic into the shared data set. EditPicForm picks which query
' LoadPicByWho runs, and userString picks which grid column is shaded grey and which hint fills
' the find box. Adding pictures takes two steps: a file dialog stores the chosen paths in
' DragPicUserStr under one slot row, then frmAddPics and loader are shown modally. Afterwards the
' pictures are reloaded and PicEdited is set, and the Home button reads that flag to decide
' whether the main window must refresh its family view.
Partial Public Class frmEditPic
    Inherits System.Windows.Forms.Form

    Public WithEvents BtnReset As System.Windows.Forms.Button

    ''' <summary>
    ''' The grid is disposed before closing; only when PicEdited is set does the main window reload
    ''' its family view in "Refresh" mode, and its timer actions, stopped on load by
    ''' StopAllFrmTopAction, are always re-enabled here.
    ''' </summary>
    Private Sub BtnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHome.Click
        dtg.Dispose()
        If PicEdited Then
            LoadOrRefresh = "Refresh"
            frmTop.loadFamily()
        End If

        frmTop.TmrActionEnable()
        Me.Close()
        frmTop.BringToFront()
    End Sub

    Private Sub SetFormLang()
        ' Every button and the top panel take one colour, read from ColorSelectInt as a packed
        ' ARGB integer.
        BtnHome.BackColor = Color.FromArgb(ColorSelectInt)
        BtnDel.BackColor = Color.FromArgb(ColorSelectInt)
        BtnDelSure.BackColor = Color.FromArgb(ColorSelectInt)
        BtnAddPic.BackColor = Color.FromArgb(ColorSelectInt)
        BtnEditPic.BackColor = Color.FromArgb(ColorSelectInt)
        BtnSubbjects.BackColor = Color.FromArgb(ColorSelectInt)
        BtnSave.BackColor = Color.FromArgb(ColorSelectInt)
        BtnReset.BackColor = Color.FromArgb(ColorSelectInt)
        tlpTop.BackColor = Color.FromArgb(ColorSelectInt)
        ' Captions change only for "Heb" or "Eng"; any other aLang value leaves the designer texts
        ' in place.
        If aLang = "Heb" Then
            BtnHome.Text = "בית"
            BtnDel.Text = "מחק"
            BtnDelSure.Text = "אישור מחיקה"
            BtnAddPic.Text = "הוספת תמונות"
            BtnEditPic.Text = "עריכת תמונות"
            BtnSubbjects.Text = "נושאים"
            BtnSave.Text = "עדכן"
            BtnReset.Text = "איפוס"
            LblPicTitle.Text = "כותרת"
            LblPicDescribe.Text = "תאור"
            LblPicDate.Text = "תאריך"
            LblPicAge.Text = "גיל"
            LblPicPeriod.Text = "תקופה"
            ChkPicDef.Text = "תמונה ראשית"
            lblSubject1.Text = "נושא 1"
            lblSubject2.Text = "נושא 2"
            lblSubject3.Text = "נושא 3"
            lblFind.Text = "חיפוש לפי"
            ChkSelectAll.Text = "סמן הכל"
        End If
        If aLang = "Eng" Then
            BtnHome.Text = "Home"
            BtnDel.Text = "Delete"
            BtnDelSure.Text = "Approve Delete"
            BtnAddPic.Text = "Add Pictures"
            BtnEditPic.Text = "Edit Pictures"
            BtnSubbjects.Text = "Subject"
            BtnSave.Text = "Update"
            BtnReset.Text = "Reset"
            LblPicTitle.Text = "Title"
            LblPicDescribe.Text = "Describe"
            LblPicDate.Text = "Date"
            LblPicAge.Text = "Age"
            LblPicPeriod.Text = "Period"
            ChkPicDef.Text = "Main Picture"
            lblSubject1.Text = "Subject 1"
            lblSubject2.Text = "Subject 2"
            lblSubject3.Text = "Subject 3"
            lblFind.Text = "Find By"
            ChkSelectAll.Text = "Select All"
        End If
    End Sub

    Private Sub frmEditPic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmTop.StopAllFrmTopAction()
        ' The form is 90% of the screen height and 87.5% of its width, e.g. HReso 1080 gives
        ' Height 972.
        Me.Height = HReso * 9 / 10
        Me.Width = WReso * 7 / 8
        ' Dividing the spare height by 2.5 rather than 2 sets the form above centre: with a client
        ' height of 940 on 1080, Top = 140 / 2.5 = 56.
        Me.Top = (HReso - Me.ClientSize.Height) / 2.5
        Me.Left = (WReso - Me.ClientSize.Width) / 2
        Call SetFormLang()
        BtnSave.Visible = False
        ' Clears the p_Lock flags, so no field starts locked when the form opens.
        Call LockPicBoolen()
        With dtg.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Navy
            .ForeColor = Color.White
            .Font = New Font("Tahoma", 10, FontStyle.Bold)
        End With
        dtg.RowHeadersVisible = False
        dtg.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        dtg.ColumnHeadersHeight = 30
        ' The hint is written only into an empty box; existing search text is kept.
        If txtFind.Text = "" Then
            Call TxtFindTextDef()
        End If
        txtFind.Focus()
        txtFind.SelectAll()
        Call showPicsToEdit()
        Call getSubjects()
        Call LoadPicByWho()
        ' Runs after the grid has rows, since it rewrites the date cell of each row from cells 12
        ' and 19.
        Call shortPicDtg()
        ' Puts the add button in its first stage, so the first click opens the file dialog.
        AddPicStatus = "Choose"
    End Sub

    ''' <summary>
    ''' Rewrites the shown date (cell 11) to the precision code in cell 19. The day/month/year
    ''' string comes from cell 12 through DateCulture. With "25/12/1990", code 4 shows "00/00/1990",
    ''' code 6 shows "00/12/1990" and code 8 shows the full date.
    ''' </summary>
    Private Sub shortPicDtg()
        Dim DateCulShort, NumUserID As String
        For I = 0 To dtg.Rows.Count - 1
            With dtg
                DateCultureStr = .Rows(I).Cells(12).Value
                DateCulture()
                DateCulShort = DateCultureStrDateStr
                ' A missing precision becomes "0", which matches none of 4, 6 or 8, so that row's
                ' cell 11 keeps its loaded value.
                If .Rows(I).Cells(19).Value IsNot DBNull.Value Then
                    NumUserID = .Rows(I).Cells(19).Value
                Else
                    NumUserID = "0"
                End If
                ' "11/11/1111" is the marker for no date, and the shown cell is blanked whatever
                ' the precision code.
                If DateCulShort = "11/11/1111" Then
                    .Rows(I).Cells(11).Value = ""
                Else
                    If NumUserID = "4" Then
                        .Rows(I).Cells(11).Value = "00/00/" & Mid(DateCulShort, 7, 4)
                    End If
                    If NumUserID = "6" Then
                        .Rows(I).Cells(11).Value = "00/" & Mid(DateCulShort, 4, 7)
                    End If
                    If NumUserID = "8" Then
                        .Rows(I).Cells(11).Value = DateCulShort
                    End If
                End If
            End With
        Next
        ' Lets the grid repaint the rewritten cells before the caller continues.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Resets the p_Lock flags; the separate Lock flags are cleared in LoadLockIcon.
    ''' </summary>
    Private Sub LockPicBoolen()
        p_LockTitle = False
        p_LockDescribe = False
        p_LockDate = False
        p_LockAge = False
        p_LockPeriod = False
        p_LockSubject1 = False
        p_LockSubject2 = False
        p_LockSubject3 = False
    End Sub

    ''' <summary>
    ''' Loads the full subject list first, then runs the number-to-text mapping in that order.
    ''' </summary>
    Public Sub getSubjects()
        Call getAllSubjects()
        Call findSubjectNumToText()
    End Sub

    ''' <summary>
    ''' Any EditPicForm value other than "User", "Family" or "Zog" runs no query and leaves the data
    ''' set as it was.
    ''' </summary>
    Private Sub LoadPicByWho()
        If EditPicForm = "User" Then
            Call GetPicsToEditUser()
        End If
        If EditPicForm = "Family" Then
            Call GetPicsToEditFamily()
        End If
        If EditPicForm = "Zog" Then
            Call GetPicsToEditZog()
        End If
    End Sub

    ''' <summary>
    ''' Returns the search to picture names, reloads the rows, sets every lock back to unlocked and
    ''' refreshes the column headers; the hint is written only if the find box is empty.
    ''' </summary>
    Private Sub PicEditShow()
        userString = "picname"
        Call LoadPicByWho()
        Call LoadLockIcon()
        Call ChangeColumnText()
        If txtFind.Text = "" Then
            TxtFindSetDef = True
            Call TxtFindTextDef()
        End If
    End Sub

    ''' <summary>
    ''' Every column is reset to white first, so only the column matching userString stays grey.
    ''' Columns: 2 name, 9 title, 10 description, 11 date, 14 period, 15 age.
    ''' </summary>
    Private Sub TxtFindTextDef()
        For I = 0 To dtg.Columns.Count - 1
            dtg.Columns(I).DefaultCellStyle.BackColor = Color.White
        Next
        ' A userString matching none of these branches leaves the hint text unchanged and every
        ' column white.
        If userString = "picname" Then
            If aLang = "Heb" Then
                txtFind.Text = "התחל לרשום כאן את שם התמונה"
                lblFind.Text = "חיפוש לפי שם תמונה"
            End If
            If aLang = "Eng" Then
                txtFind.Text = "Start Writing Picture Name Here"
                lblFind.Text = "Serach By Picture Name"
            End If
            dtg.Columns(2).DefaultCellStyle.BackColor = Color.LightGray
        End If
        If userString = "pictitle" Then
            If aLang = "Heb" Then
                txtFind.Text = "התחל לרשום כאן את כותרת תמונה"
                lblFind.Text = "חיפוש לפי כותרת תמונה"
            End If
            If aLang = "Eng" Then
                txtFind.Text = "Start Writing Picture Title Here"
                lblFind.Text = "Serach by Picture Title"
            End If
            dtg.Columns(9).DefaultCellStyle.BackColor = Color.LightGray
        End If
        If userString = "picdescribe" Then
            If aLang = "Heb" Then
                txtFind.Text = "התחל לרשום כאן את תיאור תמונה"
                lblFind.Text = "חיפוש לפי תיאור תמונה"
            End If
            If aLang = "Eng" Then
                txtFind.Text = "Start Writing Picture Description Here"
                lblFind.Text = "Serach by Picture Description"
            End If
            dtg.Columns(10).DefaultCellStyle.BackColor = Color.LightGray
        End If
        If userString = "picdate" Then
            If aLang = "Heb" Then
                txtFind.Text = "התחל לרשום כאן את תאריך התמונה"
                lblFind.Text = "חיפוש לפי תאריך תמונה"
            End If
            If aLang = "Eng" Then
                txtFind.Text = "Start Writing Picture Date Here"
                lblFind.Text = "Serach by Picture Date"
            End If
            dtg.Columns(11).DefaultCellStyle.BackColor = Color.LightGray
        End If
        If userString = "picperiod" Then
            If aLang = "Heb" Then
                txtFind.Text = "התחל לרשום כאן את תקופה בה צולמה התמונה"
                lblFind.Text = "חיפוש לפי תקופה בה הצולמה התמונה"
            End If
            If aLang = "Eng" Then
                txtFind.Text = "Start Writing Picture Period Here"
                lblFind.Text = "Serach by Picture Period"
            End If
            dtg.Columns(14).DefaultCellStyle.BackColor = Color.LightGray
        End If
        If userString = "userage" Then
            If aLang = "Heb" Then
                txtFind.Text = "התחל לרשום כאן את גיל התמונה"
                lblFind.Text = "חיפוש לפי גיל"
            End If
            If aLang = "Eng" Then
                txtFind.Text = "Start Writing Picture Age Here"
                lblFind.Text = "Serach by Age"
            End If
            dtg.Columns(15).DefaultCellStyle.BackColor = Color.LightGray
        End If
        ' The flag is set each time the hint is written, and SelectAll makes the first keystroke
        ' replace the hint.
        TxtFindSetDef = True
        txtFind.SelectAll()
        txtFind.Focus()
    End Sub

    Private Sub LoadLockIcon()
        ' Only if the unlock icon exists is it loaded, once per button; if it is missing the
        ' buttons keep their images, but all Lock flags are still cleared.
        findIfIconExistStr = FBIconPath & "\FB_Unlock.png"
        findIfIconExist()
        If findIfIconExistBoolean Then
            BtnLockTitle.BackgroundImage = Image.FromFile(findIfIconExistStr)
            BtnLockAge.BackgroundImage = Image.FromFile(findIfIconExistStr)
            BtnLockDate.BackgroundImage = Image.FromFile(findIfIconExistStr)
            BtnLockDescribe.BackgroundImage = Image.FromFile(findIfIconExistStr)
            BtnLockPeriod.BackgroundImage = Image.FromFile(findIfIconExistStr)
            BtnLockSubject1.BackgroundImage = Image.FromFile(findIfIconExistStr)
            BtnLockSubject2.BackgroundImage = Image.FromFile(findIfIconExistStr)
            BtnLockSubject3.BackgroundImage = Image.FromFile(findIfIconExistStr)
        End If
        LockTitle = False
        LockAge = False
        LockDate = False
        LockDescribe = False
        LockPeriod = False
        LockSubject1 = False
        LockSubject2 = False
        LockSubject3 = False
    End Sub

    Private Sub GetPicsToEditUser()
        ' The shared connection is opened only if closed and is closed again at the end, so
        ' callers find it closed.
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        EditPicDefName = "FBEmpty.jpg"
        EditPicDefsize = "H"
        ' Clearing the data set first keeps rows from an earlier load out of the new result; with
        ' a user ID of 0 no query runs and the set stays empty.
        ds.Clear()
        If FamUserIdEdit <> 0 Then
            sql = "SELECT * FROM tbl_pic where userid = " & FamUserIdEdit

            da = New OleDb.OleDbDataAdapter(sql, con)
            da.Fill(ds, "pictures")
            EditPicMax = ds.Tables("pictures").Rows.Count
            ' With no pictures the edit button is disabled and the default name takes a leading
            ' backslash, unlike the value set above for the query case.
            If EditPicMax = 0 Then
                EditPicDefName = "\FBEmpty.jpg"
                EditPicDefsize = "H"
                BtnEditPic.Enabled = False
            End If
        End If
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as GetPicsToEditUser, but it selects rows by famid using m_StrFamId.
    ''' </summary>
    Private Sub GetPicsToEditFamily()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        EditPicDefName = "FBEmpty.jpg"
        EditPicDefsize = "H"
        ds.Clear()
        If m_StrFamId <> 0 Then
            sql = "SELECT * FROM tbl_pic where famid = " & m_StrFamId

            da = New OleDb.OleDbDataAdapter(sql, con)
            da.Fill(ds, "pictures")
            EditPicMax = ds.Tables("pictures").Rows.Count
            If EditPicMax = 0 Then
                EditPicDefName = "\FBEmpty.jpg"
                EditPicDefsize = "H"
                BtnEditPic.Enabled = False
            End If
        End If
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Same steps again, selecting by zogid, and it also uses m_StrFamId as the key.
    ''' </summary>
    Private Sub GetPicsToEditZog()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        EditPicDefName = "FBEmpty.jpg"
        EditPicDefsize = "H"
        ds.Clear()
        If m_StrFamId <> 0 Then
            sql = "SELECT * FROM tbl_pic where zogid = " & m_StrFamId

            da = New OleDb.OleDbDataAdapter(sql, con)
            da.Fill(ds, "pictures")
            EditPicMax = ds.Tables("pictures").Rows.Count
            If EditPicMax = 0 Then
                EditPicDefName = "\FBEmpty.jpg"
                EditPicDefsize = "H"
                BtnEditPic.Enabled = False
            End If
        End If
        If con.State = ConnectionState.Open Then
            con.Close()
        End If


    End Sub

    Private Sub tlpTop_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tlpTop.Paint

    End Sub

    ''' <summary>
    ''' Hides both delete buttons and stops the message timer, so no delete confirmation is left
    ''' showing.
    ''' </summary>
    Private Sub delBtnHide()
        BtnDel.Visible = False
        BtnDelSure.Visible = False
        tmrMessageStop()
    End Sub

    Private Sub BtnAddPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddPic.Click
        ' If the import dialog replaces this value with the cancel value, PicEdited keeps what
        ' earlier adds and edits set below.
        FormFocusAddPics = "SavefrmEditAddPicsParameters"
        ' In "Choose" the file dialog runs; on Cancel the button is re-enabled, FormFocusAddPics
        ' goes back to "None" and the sub exits with no slot touched.
        If AddPicStatus = "Choose" Then
            BtnEditPic.Enabled = True
            BtnAddPic.Enabled = False
            delBtnHide()
            TlpEditPic.Visible = False
            tmrMessageStop()
            With OpnFiles
                .Filter = "Image Files(*.bmp;*.png;*.jpeg;*.gif)|*.bmp;*.png;*.gif;*.jpeg;*.jpg;"
                .Title = "Select Image Files"
            End With
            Dim result As DialogResult = OpnFiles.ShowDialog()
            If result = Windows.Forms.DialogResult.Cancel Then
                BtnAddPic.Enabled = True
                FormFocusAddPics = "None"
                Exit Sub
            Else
                AddPicStatus = "Load"
            End If
        End If
        If AddPicStatus = "Load" Then
            Dim PicCount As Integer

            ' The slot row is 24 for a family and 23 for a couple; for a user it is that user's
            ' number, and for any other mode it stays 0.
            If EditPicForm = "Family" Then
                PicCount = 24
            End If
            If EditPicForm = "Zog" Then
                PicCount = 23
            End If
            If EditPicForm = "User" Then
                PicCount = FamUserNumEdit
            End If
            ' Paths go into consecutive columns of the slot row, counting on from DragPicCount: 3
            ' files with DragPicCount at 0 fill columns 1 to 3, and DragPicUserCount for that row
            ' becomes 3.
            For Each fName As String In Me.OpnFiles.FileNames
                DragPicCount += 1
                DragPicUserStr(PicCount, DragPicCount) = fName
            Next
            DragPicUserCount(PicCount) = DragPicCount
            AddPicStatus = "Choose"
            With frmAddPics
                ' Right-to-left layout is used for Hebrew, and for English when aLangRtl is set.
                If aLang = "Heb" Or (aLang = "Eng" And aLangRtl) Then
                    .RightToLeft = Windows.Forms.RightToLeft.Yes
                Else
                    .RightToLeft = Windows.Forms.RightToLeft.No
                End If
                ' Shown modally, so slots and counts stay unchanged until it closes, and it is
                ' disposed right after.
                .ShowDialog()
                .Dispose()
            End With
            ' frmAddPics brings the main window to front as it closes; this editor stays in front of it.
            Me.BringToFront()
        End If
        Application.DoEvents()
        ' The loader runs after every path that reaches this point, including when AddPicStatus
        ' held neither "Choose" nor "Load".
        With loader
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No
            End If
            .ShowDialog()

        End With
        ' From here an error moves on to the next line, so the button and the slot reset below are
        ' still reached.
        On Error Resume Next
        Application.DoEvents()
        ' PicEdited is set unless the add dialog left the cancel value; a cancel never clears it,
        ' so edits made earlier still trigger the refresh on Home.
        If FormFocusAddPics <> "CancelfrmAddPicsParameters" Then
            PicEdited = True

        End If
        BtnAddPic.Enabled = True
        ' Reloads the pictures so they include the ones just added.
        LoadPicByWho()
        LblMessage.Text = msgStr
        ' Reset so the next add fills the slots again from 1 and no slot keeps this add's count,
        ' and the loader's next run (a gallery copy) does not take the add's mode again.
        DragPicCount = 0
        ' ReDim without Preserve replaces the array with a fresh one of 25 zero counts, indexes 0
        ' to 24, which covers slot rows 23 and 24.
        ReDim DragPicUserCount(24)
        FormFocusAddPics = "None"
    End Sub

End Class
