' Builds and runs the picture-editing screen of frmEditPic: a grid of pictures with a leading
' check-box column, eight per-field lock toggles, three subject combo boxes, and a save that
' writes the edited values to every checked row. Each lock keeps a form flag and a p_ flag in step
' and swaps its button's icon and colour. The helpers pass data through shared fields rather than
' parameters: findIfIconExistStr in, findIfIconExistBoolean out; SubTextCheck in, SubNumCheck out;
' and the CheckDatesWith00 fields. MultiSelect controls whether a lock can be set, and
' AllPicHideSet sets it back to 0. The save relies on showPicsToEdit having inserted the "chk"
' column, which moves PicId to cell index 1.
Imports System.Math
Imports Microsoft.Office.Interop
Partial Public Class frmEditPic
    Inherits System.Windows.Forms.Form

    Private Sub OpnFiles_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpnFiles.Disposed

    End Sub

    Private Sub OpenFiles_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpnFiles.FileOk
 

    End Sub

    ''' <summary>
    ''' Rebuilds the grid's columns from nothing and binds them to the "pictures" table in ds. Only
    ''' the check box, PicId, name, title, description, date, period and age columns are visible;
    ''' the rest carry bound values that other code reads.
    ''' </summary>
    Private Sub showPicsToEdit()

        Dim c As Integer
        ' Visible column widths scale with the form width against a base of 850, so their
        ' proportions hold as the form is resized before this runs.
        Dim w As Integer = Me.Width
        Dim p As Integer = 850

        Dim d As DataGridView
        d = Me.dtg

        d.Columns.Clear()
        d.AutoGenerateColumns = False
        ' ColumnCount creates columns 0 to 18. The check box inserted below shifts them to 1 to
        ' 19, so every index from c = 2 on refers to the shifted positions, and c = 19 exists only
        ' after that insert.
        ' Hidden columns get the minimum width of 5, which Windows also gives a width of 0 and
        ' below which Mono throws.
        d.ColumnCount = 19

        c = 0
        d.Columns(c).Name = "PicId"
        d.Columns(c).HeaderText = "Pic Id"
        d.Columns(c).DataPropertyName = "picid"
        d.Columns(c).Width = 40
        d.Columns(c).Visible = True
        d.Columns(c).ReadOnly = True

        ' Inserted at position 0 after the first column is set up, so the PicId column set above
        ' ends up at index 1, which BtnSave_Click reads as the picture id.
        Dim chkcolumn As New DataGridViewCheckBoxColumn
        dtg.Columns.Insert(0, chkcolumn)
        ' The header is set only for "Heb" and "Eng"; for any other aLang value it keeps the
        ' column's default header, and the same holds for every language-dependent header below.
        If aLang = "Heb" Then chkcolumn.HeaderText = "בחר"
        If aLang = "Eng" Then chkcolumn.HeaderText = "Select"
        chkcolumn.Name = "chk"
        chkcolumn.Width = 40
        chkcolumn.DisplayIndex = 1
        chkcolumn.Frozen = True

        c = 2
        d.Columns(c).Name = "PictureName"
        If aLang = "Heb" Then d.Columns(c).HeaderText = "שם התמונה"
        If aLang = "Eng" Then d.Columns(c).HeaderText = "Picture Name"
        d.Columns(c).DataPropertyName = "picname"
        ' The quotient is a Double that is converted to Integer when it is assigned, so a form
        ' 1000 wide gives 1000 / 850 * 110 = 129.4, rounded to 129.
        d.Columns(c).Width = w / p * 110
        d.Columns(c).Visible = True
        d.Columns(c).ReadOnly = True

        c = 3
        d.Columns(c).Name = "RealPicName"
        If aLang = "Heb" Then d.Columns(c).HeaderText = "שם מקורי"
        If aLang = "Eng" Then d.Columns(c).HeaderText = "RealPicName"
        d.Columns(c).DataPropertyName = "realpicname"
        d.Columns(c).Width = 5
        d.Columns(c).Visible = False
        d.Columns(c).ReadOnly = True

        c = 4
        d.Columns(c).Name = "PicSize"
        If aLang = "Heb" Then d.Columns(c).HeaderText = "גודל תמונה"
        If aLang = "Eng" Then d.Columns(c).HeaderText = "Picture Size"
        d.Columns(c).DataPropertyName = "picsize"
        d.Columns(c).Width = 5
        d.Columns(c).Visible = False
        d.Columns(c).ReadOnly = True

        c = 5
        d.Columns(c).Name = "FamId"
        d.Columns(c).HeaderText = "FamId"
        d.Columns(c).DataPropertyName = "famid"
        d.Columns(c).Width = 5
        d.Columns(c).Visible = False
        d.Columns(c).ReadOnly = True

        c = 6
        d.Columns(c).Name = "ZogId"
        d.Columns(c).HeaderText = "ZogId"
        d.Columns(c).DataPropertyName = "zogid"
        d.Columns(c).Width = 5
        d.Columns(c).Visible = False
        d.Columns(c).ReadOnly = True

        c = 7
        d.Columns(c).Name = "UserId"
        d.Columns(c).HeaderText = "UserId"
        d.Columns(c).DataPropertyName = "userid"
        d.Columns(c).Width = 5
        d.Columns(c).Visible = False
        d.Columns(c).ReadOnly = True

        c = 8
        d.Columns(c).Name = "DefPic"
        d.Columns(c).HeaderText = "DefPic"
        d.Columns(c).DataPropertyName = "defpic"
        d.Columns(c).Width = 5
        d.Columns(c).Visible = False
        d.Columns(c).ReadOnly = True

        c = 9
        d.Columns(c).Name = "PicTitle"
        If aLang = "Heb" Then d.Columns(c).HeaderText = "כותרת"
        If aLang = "Eng" Then d.Columns(c).HeaderText = "Title"
        d.Columns(c).DataPropertyName = "PicTitle"
        d.Columns(c).Width = w / p * 120
        d.Columns(c).Visible = True
        d.Columns(c).ReadOnly = True

        c = 10
        d.Columns(c).Name = "PicDescribe"
        If aLang = "Heb" Then d.Columns(c).HeaderText = "תיאור"
        If aLang = "Eng" Then d.Columns(c).HeaderText = "Describe"
        d.Columns(c).DataPropertyName = "PicDescribe"
        d.Columns(c).Width = w / p * 70
        d.Columns(c).Visible = True
        d.Columns(c).ReadOnly = True

        c = 11
        d.Columns(c).Name = "PicDateX"
        If aLang = "Heb" Then d.Columns(c).HeaderText = "תאריך"
        If aLang = "Eng" Then d.Columns(c).HeaderText = "Date"
        d.Columns(c).DataPropertyName = "picdateX"
        d.Columns(c).Width = w / p * 70
        d.Columns(c).Visible = True

        c = 12
        d.Columns(c).Name = "PicDate"
        If aLang = "Heb" Then d.Columns(c).HeaderText = "תאריך"
        If aLang = "Eng" Then d.Columns(c).HeaderText = "Date"
        d.Columns(c).DataPropertyName = "picdate"
        d.Columns(c).Width = 5
        d.Columns(c).Visible = False
        d.Columns(c).ReadOnly = True

        c = 13
        d.Columns(c).Name = "PicDateStr"
        If aLang = "Heb" Then d.Columns(c).HeaderText = "תאריך"
        If aLang = "Eng" Then d.Columns(c).HeaderText = "Date"
        d.Columns(c).DataPropertyName = "PicDateStr"
        d.Columns(c).Width = 5
        d.Columns(c).Visible = False
        d.Columns(c).ReadOnly = True


        c = 14
        d.Columns(c).Name = "PicPeriod"
        If aLang = "Heb" Then d.Columns(c).HeaderText = "תקופה"
        If aLang = "Eng" Then d.Columns(c).HeaderText = "Period"
        d.Columns(c).DataPropertyName = "PicPeriod"
        d.Columns(c).Width = w / p * 55
        d.Columns(c).Visible = True
        d.Columns(c).ReadOnly = True

        c = 15
        d.Columns(c).Name = "UserAge"
        If aLang = "Heb" Then d.Columns(c).HeaderText = "גיל"
        If aLang = "Eng" Then d.Columns(c).HeaderText = "Age"
        d.Columns(c).DataPropertyName = "UserAge"
        d.Columns(c).Width = w / p * 30
        d.Columns(c).Visible = True
        d.Columns(c).ReadOnly = True

        c = 16
        d.Columns(c).Name = "Category1"
        d.Columns(c).HeaderText = "Category1"
        d.Columns(c).DataPropertyName = "var1"
        d.Columns(c).Width = 5
        d.Columns(c).Visible = False
        d.Columns(c).ReadOnly = True

        c = 17
        d.Columns(c).Name = "Category2"
        d.Columns(c).HeaderText = "Category2"
        d.Columns(c).DataPropertyName = "var2"
        d.Columns(c).Width = 5
        d.Columns(c).Visible = False
        d.Columns(c).ReadOnly = True

        c = 18
        d.Columns(c).Name = "Category3"
        d.Columns(c).HeaderText = "Category3"
        d.Columns(c).DataPropertyName = "var3"
        d.Columns(c).Width = 5
        d.Columns(c).Visible = False
        d.Columns(c).ReadOnly = True


        c = 19
        d.Columns(c).Name = "str1"
        d.Columns(c).HeaderText = "str1"
        d.Columns(c).DataPropertyName = "str1"
        d.Columns(c).Width = 5
        d.Columns(c).Visible = False
        d.Columns(c).ReadOnly = True
        ' Bound after the columns have their property names, which Mono reads only when binding.
        d.DataSource = ds.Tables("pictures")

        ' Clears only the local reference; the grid and its binding stay in place.
        d = Nothing


    End Sub

    ''' <summary>
    ''' Reloads the picture list before deciding, so the EditPicMax test sees the current count
    ''' rather than a stale one.
    ''' </summary>
    Private Sub BtnEditPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditPic.Click


        LoadPicByWho()   'We need it again, since we would like show the pictures with the user pre-defined settings
        If EditPicMax = 0 Then
            If aLang = "Heb" Then msgStr = "אין תמונות לעריכה"
            If aLang = "Eng" Then msgStr = "No Pictures to Edit"
            messageOnEdit()
        Else
            BtnAddPic.Enabled = True
            TlpEditPic.Visible = True
            PicEditShow()
            ' Leaving here keeps BtnEditPic enabled when there are pictures; the line after End If
            ' runs only in the empty case, after the message is shown.
            Exit Sub
        End If
        BtnEditPic.Enabled = False

    End Sub
    
    Private Sub TlpEditPic_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpEditPic.Paint

    End Sub

    ''' <summary>
    ''' Each lock button flips between its Locker and UnLocker according to the current form flag;
    ''' the seven other lock buttons below follow the same pattern for their own fields.
    ''' </summary>
    Private Sub BtnLockTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLockTitle.Click
        If LockTitle = False Then
            TitleLocker()
        Else
            TitleUnLocker()
        End If

    End Sub
    ''' <summary>
    ''' Sets the title lock, then shows the lock icon if the file is found and turns the button red
    ''' whether or not it is found.
    ''' </summary>
    Private Sub TitleLocker()

        ' No lock can be set while MultiSelect is 0, which AllPicHideSet sets after each save, so
        ' clicks and field edits do not lock anything until a selection exists again.
        If MultiSelect = 0 Then Exit Sub
        LockTitle = True
        p_LockTitle = True
        ' The icon check takes its path from findIfIconExistStr and reports through
        ' findIfIconExistBoolean, so the path must be set before the call and the result read
        ' right after it.
        findIfIconExistStr = FBIconPath + "\FB_Lock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockTitle, findIfIconExistStr)
        BtnLockTitle.BackColor = Color.Red

    End Sub

    ''' <summary>
    ''' Has no MultiSelect guard, so UnLockAll can always clear the lock, even after MultiSelect has
    ''' been reset.
    ''' </summary>
    Private Sub TitleUnLocker()

        LockTitle = False
        p_LockTitle = False
        findIfIconExistStr = FBIconPath + "\FB_Unlock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockTitle, findIfIconExistStr)
        BtnLockTitle.BackColor = Color.Yellow

    End Sub
    ''' <summary>
    ''' Same toggle as the title lock, applied to the description lock flags and button.
    ''' </summary>
    Private Sub BtnLockDescribe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLockDescribe.Click
        If LockDescribe = False Then
            DescribeLocker()
        Else
            DescribeUnLocker()
        End If
    End Sub


    Private Sub DescribeLocker()

        If MultiSelect = 0 Then Exit Sub
        LockDescribe = True
        p_LockDescribe = True
        findIfIconExistStr = FBIconPath + "\FB_Lock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockDescribe, findIfIconExistStr)
        BtnLockDescribe.BackColor = Color.Red

    End Sub

    Private Sub DescribeUnLocker()

        LockDescribe = False
        p_LockDescribe = False
        findIfIconExistStr = FBIconPath + "\FB_Unlock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockDescribe, findIfIconExistStr)
        BtnLockDescribe.BackColor = Color.Yellow

    End Sub
   
    ''' <summary>
    ''' Same toggle as the title lock, applied to the date lock flags and button.
    ''' </summary>
    Private Sub BtnLockDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLockDate.Click
        If LockDate = False Then
            DateLocker()
        Else
            DateUnLocker()
        End If

    End Sub
    Private Sub DateLocker()

        If MultiSelect = 0 Then Exit Sub
        LockDate = True
        p_LockDate = True
        findIfIconExistStr = FBIconPath + "\FB_Lock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockDate, findIfIconExistStr)
        BtnLockDate.BackColor = Color.Red

    End Sub

    Private Sub DateUnLocker()

        LockDate = False
        p_LockDate = False
        findIfIconExistStr = FBIconPath + "\FB_Unlock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockDate, findIfIconExistStr)
        BtnLockDate.BackColor = Color.Yellow

    End Sub
    
    ''' <summary>
    ''' Same toggle as the title lock, applied to the period lock flags and button.
    ''' </summary>
    Private Sub BtnLockPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLockPeriod.Click
        If LockPeriod = False Then
            PeriodLocker()
        Else
            PeriodUnLocker()
        End If
    End Sub
    Private Sub PeriodLocker()

        If MultiSelect = 0 Then Exit Sub
        LockPeriod = True
        p_LockPeriod = True
        findIfIconExistStr = FBIconPath + "\FB_Lock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockPeriod, findIfIconExistStr)
        BtnLockPeriod.BackColor = Color.Red

    End Sub

    Private Sub PeriodUnLocker()

        LockPeriod = False
        p_LockPeriod = False
        findIfIconExistStr = FBIconPath + "\FB_Unlock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockPeriod, findIfIconExistStr)
        BtnLockPeriod.BackColor = Color.Yellow

    End Sub
    
    ''' <summary>
    ''' Same toggle as the title lock, applied to the age lock flags and button.
    ''' </summary>
    Private Sub BtnLockAge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLockAge.Click
        If LockAge = False Then
            AgeLocker()
        Else
            AgeUnLocker()
        End If
    End Sub
   
    Private Sub AgeLocker()

        If MultiSelect = 0 Then Exit Sub
        LockAge = True
        p_LockAge = True
        findIfIconExistStr = FBIconPath + "\FB_Lock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockAge, findIfIconExistStr)
        BtnLockAge.BackColor = Color.Red

    End Sub

    Private Sub AgeUnLocker()

        LockAge = False
        p_LockAge = False
        findIfIconExistStr = FBIconPath + "\FB_Unlock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockAge, findIfIconExistStr)
        BtnLockAge.BackColor = Color.Yellow

    End Sub
   
    ''' <summary>
    ''' Same toggle as the title lock, applied to the first subject's flags and button; the second
    ''' and third subjects below repeat it.
    ''' </summary>
    Private Sub BtnLockSubject1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLockSubject1.Click
        If LockSubject1 = False Then
            Subject1Locker()
        Else
            Subject1UnLocker()
        End If
    End Sub
    Private Sub Subject1Locker()

        If MultiSelect = 0 Then Exit Sub
        LockSubject1 = True
        p_LockSubject1 = True
        findIfIconExistStr = FBIconPath + "\FB_Lock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockSubject1, findIfIconExistStr)
        BtnLockSubject1.BackColor = Color.Red

    End Sub

    Private Sub Subject1UnLocker()

        LockSubject1 = False
        p_LockSubject1 = False
        findIfIconExistStr = FBIconPath + "\FB_Unlock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockSubject1, findIfIconExistStr)
        BtnLockSubject1.BackColor = Color.Yellow

    End Sub

    Private Sub BtnLockSubject2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLockSubject2.Click
        If LockSubject2 = False Then
            subject2Locker()
        Else
            subject2UnLocker()
        End If
    End Sub
    Private Sub subject2Locker()

        If MultiSelect = 0 Then Exit Sub
        LockSubject2 = True
        p_LockSubject2 = True
        findIfIconExistStr = FBIconPath + "\FB_Lock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockSubject2, findIfIconExistStr)
        BtnLockSubject2.BackColor = Color.Red

    End Sub

    Private Sub subject2UnLocker()

        LockSubject2 = False
        p_LockSubject2 = False
        findIfIconExistStr = FBIconPath + "\FB_Unlock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockSubject2, findIfIconExistStr)
        BtnLockSubject2.BackColor = Color.Yellow

    End Sub

    Private Sub BtnLockSubject3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLockSubject3.Click
        If LockSubject3 = False Then
            Subject3Locker()
        Else
            Subject3UnLocker()
        End If
    End Sub
   
    Private Sub Subject3Locker()

        If MultiSelect = 0 Then Exit Sub
        LockSubject3 = True
        p_LockSubject3 = True
        findIfIconExistStr = FBIconPath + "\FB_Lock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockSubject3, findIfIconExistStr)
        BtnLockSubject3.BackColor = Color.Red

    End Sub

    Private Sub Subject3UnLocker()

        LockSubject3 = False
        p_LockSubject3 = False
        findIfIconExistStr = FBIconPath + "\FB_Unlock.png"
        findIfIconExist()
        If findIfIconExistBoolean = True Then SetBackgroundIcon(BtnLockSubject3, findIfIconExistStr)
        BtnLockSubject3.BackColor = Color.Yellow

    End Sub

    ''' <summary>
    ''' Hides the save button only when all eight form lock flags are False; if any one lock is set,
    ''' the button's visibility is left unchanged.
    ''' </summary>
    Private Sub IdLockerIs()

        If LockTitle = False And LockAge = False And LockDate = False And LockDescribe = False And LockPeriod = False And LockSubject1 = False And LockSubject2 = False And LockSubject3 = False Then
            BtnSave.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Any edit, check-box change or subject change shows the save button; hiding it again is left
    ''' to IdLockerIs and AllPicHideSet.
    ''' </summary>
    Private Sub PicInfoChanged()

        BtnSave.Visible = True

    End Sub

    ''' <summary>
    ''' Clicking into a field counts as an edit and locks that field, setting its p_ flag before the
    ''' save reads the lock state.
    ''' </summary>
    Private Sub TxtPicTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPicTitle.Click
        PicInfoChanged()
        TitleLocker()
    End Sub
    
    Private Sub TxtPicTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPicTitle.TextChanged
 
    End Sub
    
    Private Sub TxtPicDescribe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPicDescribe.Click
        PicInfoChanged()
        DescribeLocker()
    End Sub
   
    Private Sub TxtPicDescribe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPicDescribe.TextChanged
 
    End Sub
  
    Private Sub TxtPicDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPicDate.Click

        PicInfoChanged()
        DateLocker()
        ' This is the text a date mask gives when no digits have been typed, so an empty date
        ' field gets a white background once it is clicked.
        If TxtPicDate.Text = "  /  /" Then
            TxtPicDate.BackColor = Color.White
        End If

    End Sub
    
    Private Sub TxtPicDate_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles TxtPicDate.MaskInputRejected

    End Sub
    
    Private Sub TxtPicPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPicPeriod.Click
        PicInfoChanged()
        PeriodLocker()

    End Sub

    Private Sub TxtPicPeriod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPicPeriod.TextChanged
 
    End Sub

    Private Sub TxtPicAge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPicAge.Click
        PicInfoChanged()
        AgeLocker()

    End Sub

    Private Sub TxtPicAge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPicAge.TextChanged
 
    End Sub
 
    Private Sub CmbCategory1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCategory1.Click
  
    End Sub
    
    Private Sub CmbCategory1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbCategory1.MouseMove

    End Sub
    
    ''' <summary>
    ''' Stores the new subject, rebuilds all three drop-down lists without it, starts tmrCmbChange
    ''' and locks the first subject.
    ''' </summary>
    Private Sub CmbCategory1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCategory1.SelectedIndexChanged

        ' The stored value is updated before the lists are rebuilt, so any further selection event
        ' carrying the same text returns here and does nothing.
        If userSubject1 = CmbCategory1.Text Then Exit Sub
        PicInfoChanged()
        userSubject1 = CmbCategory1.Text
        ChangeAddSubject()
        tmrCmbChange.Enabled = True
        Subject1Locker()

    End Sub

    Private Sub CmbCategory2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCategory2.Click
  
    End Sub
  
    Private Sub CmbCategory2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbCategory2.MouseMove

    End Sub
   
    Private Sub CmbCategory2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCategory2.SelectedIndexChanged

        If userSubject2 = CmbCategory2.Text Then Exit Sub
        PicInfoChanged()
        userSubject2 = CmbCategory2.Text
        ChangeAddSubject()
        tmrCmbChange.Enabled = True
        subject2Locker()

    End Sub

    Private Sub CmbCategory3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCategory3.Click
  
    End Sub
   
    Private Sub CmbCategory3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbCategory3.MouseMove

    End Sub
   
    Private Sub CmbCategory3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCategory3.SelectedIndexChanged

        If userSubject3 = CmbCategory3.Text Then Exit Sub
        PicInfoChanged()
        userSubject3 = CmbCategory3.Text
        ChangeAddSubject()
        tmrCmbChange.Enabled = True
        Subject3Locker()

    End Sub

    ''' <summary>
    ''' Refills all three combo lists with a blank entry plus every subject not currently chosen in
    ''' any box. Once the first test passes, the later two cannot be true, so each remaining subject
    ''' goes into all three lists. For example, with subjects A, B, C and D, box 1 on A, box 2 on C
    ''' and box 3 blank, each list gets "", B and D.
    ''' </summary>
    Private Sub ChangeAddSubject()

        CmbCategory1.Items.Clear()
        CmbCategory2.Items.Clear()
        CmbCategory3.Items.Clear()
        ' The blank entry lets the user clear a subject, which UpdateThePic stores as -1.
        CmbCategory1.Items.Add("")
        CmbCategory2.Items.Add("")
        CmbCategory3.Items.Add("")

        Dim c As Integer
        For c = 0 To maxSubject - 1
            If subjectText(c) = CmbCategory1.Text Or subjectText(c) = CmbCategory2.Text Or subjectText(c) = CmbCategory3.Text Then Continue For
            CmbCategory1.Items.Add(subjectText(c))
            If subjectText(c) = CmbCategory2.Text Or subjectText(c) = CmbCategory3.Text Then Continue For
            CmbCategory2.Items.Add(subjectText(c))
            If subjectText(c) = CmbCategory3.Text Then Continue For
            CmbCategory3.Items.Add(subjectText(c))

        Next c


    End Sub

    ''' <summary>
    ''' Puts the stored subject texts back into the three boxes, for example after their lists have
    ''' been rebuilt.
    ''' </summary>
    Private Sub ShowTextCategory()

        CmbCategory1.Text = userSubject1
        CmbCategory2.Text = userSubject2
        CmbCategory3.Text = userSubject3

    End Sub

    Private Sub ChkPicDef_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPicDef.CheckedChanged

        PicInfoChanged()

    End Sub

    ''' <summary>
    ''' Saves the form's current field values to each checked row, reloads the grid for whichever
    ''' owner type is being edited, unlocks and hides the edit controls, then reports the result and
    ''' scrolls back to row iPic.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        'Here we move all picture through dtg find the selected pictures and put only them in p_StrPicId
        'Then go to Sub UpdateEditPicInfo() that will update all the info of the pic that get in p_strPicId
        'Before we add all Boolean Lock that need to assign to all selected pictures.
        'p_LockTitle, p_LockDescribe, p_LockDate...

        Dim i As Integer
        ' Slots 1 to the row count hold ids and slot 0 is never used.
        Dim PicIdPosition(dtg.Rows.Count) As Integer

        Dim PicIdLast As Integer
        Dim PicIdHowMany As Integer

        For i = 0 To CInt(dtg.Rows.Count - 1)

            ' An unchecked cell whose value is still Nothing converts to False, so only ticked
            ' rows are collected.
            If CBool(dtg.Rows(i).Cells("chk").Value) Then

                PicIdHowMany = PicIdHowMany + 1

                ' Index 1 is the PicId column after the check-box column was inserted; if
                ' showPicsToEdit changes the column order, this index must change with it.
                PicIdPosition(PicIdHowMany) = CInt(dtg.Rows(i).Cells(1).Value)

                PicIdLast = PicIdHowMany

            End If

        Next i

        ' Copies the form fields into the p_ variables once, so every checked picture receives the
        ' same values in the loop below.
        UpdateThePic()

        ' When no row is checked, PicIdLast stays 0 and no picture is updated, but the grid is
        ' still reloaded and the saved message still shows.
        For i = 1 To PicIdLast
            p_StrPicId = PicIdPosition(i)
            UpdateEditPicInfo()
        Next i


        ' The reload matches EditPicForm against exactly "User", "Family" or "Zog"; any other
        ' value leaves the grid as it was.
        If EditPicForm = "User" Then GetPicsToEditUser() ' Update the pics info
        If EditPicForm = "Family" Then GetPicsToEditFamily() ' Update the pics info
        If EditPicForm = "Zog" Then GetPicsToEditZog() ' Update the pics info

        ' Lets the reloaded grid process pending messages before column texts are changed and the
        ' edit panels are hidden.
        Application.DoEvents()

        ChangeColumnText()
        UnLockAll()
        ' MultiSelect must be read before AllPicHideSet sets it to 0; a value of exactly 1 picks
        ' the singular message, and any other value picks the plural.
        Dim singlePicSaved As Boolean = (MultiSelect = 1)
        AllPicHideSet()

        If singlePicSaved Then
            If aLang = "Heb" Then msgStr = "פרטי התמונה עודכנו"
            If aLang = "Eng" Then msgStr = "Picture Detailes Saved"
        Else
            If aLang = "Heb" Then msgStr = "פרטי התמונות עודכנו"
            If aLang = "Eng" Then msgStr = "Pictures Detailes Saved"
        End If

        messageOnEdit()
        PicEdited = True
        ' iPic must still be a valid row index in the reloaded grid, or scrolling to it and
        ' selecting cell 1 of that row will fail.
        dtg.FirstDisplayedScrollingRowIndex = iPic
        dtg.Item(1, iPic).Selected = True

    End Sub

    ''' <summary>
    ''' Clears all eight locks in both their form and p_ flags and resets their buttons to the
    ''' unlocked icon and yellow.
    ''' </summary>
    Private Sub UnLockAll()
        TitleUnLocker()
        DescribeUnLocker()
        DateUnLocker()
        AgeUnLocker()
        PeriodUnLocker()
        Subject1UnLocker()
        subject2UnLocker()
        Subject3UnLocker()

    End Sub

    ''' <summary>
    ''' Hides the save, delete and edit panels, unticks select-all and sets MultiSelect to 0, which
    ''' disables the lockers until the user selects again.
    ''' </summary>
    Private Sub AllPicHideSet()

        BtnSave.Visible = False
        BtnDel.Visible = False
        BtnDelSure.Visible = False
        TlpPicEdit.Visible = False
        TlpPicInfo.Visible = False
        BtnDel.Visible = False

        ChkSelectAll.Checked = False
        MultiSelect = 0

    End Sub

    ''' <summary>
    ''' Reads every edit control into its p_ variable; the date and the subjects are converted
    ''' rather than copied as raw text.
    ''' </summary>
    Private Sub UpdateThePic()

        '-----------------------------------------------------
        'Here we update pic information in to the "varaiables Module"
        'Variables called "p_...." P = Public P_Surname = Public_Surname
        '--------------------------------------------------------

        p_StrPicDef = ChkPicDef.CheckState

        p_StrPicTitle = TxtPicTitle.Text
        p_StrPicDescribe = TxtPicDescribe.Text

        p_StrPicPeriod = TxtPicPeriod.Text
        p_StrPicAge = TxtPicAge.Text

        ' The old stored date and the typed text are passed to CheckDatesWith00 through fields;
        ' p_StrPicDate and its size change only when that check sets
        ' CheckDatesWith00DateNeedUpdate, and otherwise they keep their earlier values.
        CheckDatesWith00DateOnStr = p_StrPicDate
        CheckDatesWith00DateOnTxt = TxtPicDate.Text
        CheckDatesWith00()
        If CheckDatesWith00DateNeedUpdate = True Then
            p_StrDSize = u_StrDSizeS ' LEN not LEN+2 , we not use the comma
            p_StrPicDate = DateCultureStrDate
            lblPicDateSyntaxOk = True
        End If

        'Enter the values (not text) of the subject to p_StrPicCategory1,2,3...


        SubTextCheck = CmbCategory1.Text
        ' In this one-line If, both statements after Else run only for a non-blank subject: the
        ' text is looked up through SubTextCheck, and the number comes back in SubNumCheck.
        If SubTextCheck = "" Then p_StrPicCategory1 = -1 Else findSubjectTextToNum() : p_StrPicCategory1 = SubNumCheck

        SubTextCheck = CmbCategory2.Text
        If SubTextCheck = "" Then p_StrPicCategory2 = -1 Else findSubjectTextToNum() : p_StrPicCategory2 = SubNumCheck

        SubTextCheck = CmbCategory3.Text
        If SubTextCheck = "" Then p_StrPicCategory3 = -1 Else findSubjectTextToNum() : p_StrPicCategory3 = SubNumCheck

    End Sub

  

End Class
