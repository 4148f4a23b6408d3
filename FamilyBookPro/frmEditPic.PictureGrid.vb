' Drives the picture-editing grid of frmEditPic. Rows of tbl_pic are loaded into the "pictures"
' table of ds, and clicking a row or using the arrow keys in dtg copies the row at iPic into the
' edit controls through ShowPic. Check boxes in grid column 0 are counted in Chksum, which sets
' MultiSelect and switches the form between single-picture and several-picture modes. Deleting
' takes two clicks: BtnDel arms the deletion and BtnDelSure carries it out. Every status text goes
' through msgStr and messageOnEdit, and TmrMessage blinks it and then clears it. The find box
' re-queries tbl_pic with a prefix match on the column chosen by double-clicking a header.
Imports OleDb

Partial Public Class frmEditPic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the first matching text. If nothing matches, SubNumCheck is -1, as for an empty box.
    ''' </summary>
    Private Sub findSubjectTextToNum()
        Dim i As Integer
        SubNumCheck = -1
        ' subjectText and subjectNum are used as parallel arrays: entry i of one pairs with entry
        ' i of the other, and only indices below maxSubject are scanned.
        For i = 0 To maxSubject - 1
            If subjectText(i) = SubTextCheck Then
                SubNumCheck = subjectNum(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reloads the pictures table for FamUserIdEdit alone, whatever EditPicForm holds.
    ''' FindInPicTable is the variant that filters by family, couple or user.
    ''' </summary>
    Private Sub refreshDataGridPicUser()
        ' The connection is opened here if needed and closed at the end, the same open-use-close
        ' pattern that FindInPicTable follows.
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ' Clearing first keeps Fill from adding the new rows to the old ones. When FamUserIdEdit
        ' is 0 the table is only emptied, and EditPicMax keeps its previous value.
        ds.Clear()
        If FamUserIdEdit <> 0 Then
            sql = "SELECT * FROM tbl_pic where userid = " & FamUserIdEdit
            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "pictures")
            ' EditPicMax is the row count that dtg_KeyUp and BtnDel_Click use as the bound of the
            ' grid.
            EditPicMax = ds.Tables("pictures").Rows.Count

        End If

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    Private Sub BtnHome_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHome.MouseEnter

    End Sub

    Private Sub BtnHome_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHome.MouseLeave

    End Sub

    Private Sub BtnAddPic_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddPic.MouseEnter

    End Sub

    Private Sub BtnAddPic_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddPic.MouseLeave

    End Sub

    Private Sub BtnEditPic_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEditPic.MouseEnter

    End Sub

    Private Sub BtnEditPic_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEditPic.MouseLeave

    End Sub

    Private Sub BtnSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.MouseEnter

    End Sub

    Private Sub BtnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.MouseLeave

    End Sub


    ''' <summary>
    ''' Copies row iPic of dtg into the edit panel. A field whose Lock flag is True keeps what its
    ''' control already shows, so a locked value stays in place while moving from picture to
    ''' picture.
    ''' </summary>
    Private Sub ShowPic()
        Dim i As Integer = 1
        ' Grid column 0 is the check box, so each table column k sits at grid column k+1; the
        ' offset i = 1 applies that shift throughout. Cells(1) is the picture id, the same cell
        ' BtnDelSure_Click reads. From the period on, the extra date columns PicDateX (11) and
        ' PicDateStr (13) shift the cells by one more.
        PicEditId = dtg.Rows(iPic).Cells(0 + i).Value

        ' This file name is also joined to FBPicFolderLocation further down to give the PictureBox
        ' its image path.
        LblPicNameText.Text = dtg.Rows(iPic).Cells(1 + i).Value
        If LockTitle = False Then
            TxtPicTitle.Text = dtg.Rows(iPic).Cells(8 + i).Value
        End If
        If LockDescribe = False Then
            TxtPicDescribe.Text = dtg.Rows(iPic).Cells(9 + i).Value
        End If
        If LockDate = False Then

            ' Both "11/11/1111" and "00:00:00" mean no date. The empty mask "  /  /" is shown
            ' instead, and TxtPicDate_Validating lets that text through without checking it.
            If dtg.Rows(iPic).Cells(10 + i).Value = "11/11/1111" Or dtg.Rows(iPic).Cells(10 + i).Value = "00:00:00" Then
                TxtPicDate.Text = "  /  /"
            Else
                TxtPicDate.Text = dtg.Rows(iPic).Cells(10 + i).Value
            End If

        End If
        If LockPeriod = False Then
            TxtPicPeriod.Text = dtg.Rows(iPic).Cells(13 + i).Value
        End If
        If LockAge = False Then

            ' An age of "0" means none and leaves the box empty.
            If dtg.Rows(iPic).Cells(14 + i).Value = "0" Then
                TxtPicAge.Text = ""

            Else
                TxtPicAge.Text = dtg.Rows(iPic).Cells(14 + i).Value


            End If

        End If
        ' The subject cells hold numbers. findSubjectNumToText turns SubNumCheck into
        ' SubTextCheck, which is empty when the number is not in the subject arrays.
        If LockSubject1 = False Then
            SubNumCheck = dtg.Rows(iPic).Cells(15 + i).Value
            findSubjectNumToText()
            userSubject1 = SubTextCheck
            CmbCategory1.Text = userSubject1
        End If
        If LockSubject2 = False Then
            SubNumCheck = dtg.Rows(iPic).Cells(16 + i).Value
            findSubjectNumToText()
            userSubject2 = SubTextCheck
            CmbCategory2.Text = userSubject2
        End If
        If LockSubject3 = False Then
            SubNumCheck = dtg.Rows(iPic).Cells(17 + i).Value
            findSubjectNumToText()
            userSubject3 = SubTextCheck
            CmbCategory3.Text = userSubject3
        End If

        ' Must follow the three subject assignments, because LoadAddSubject leaves out of its
        ' lists whatever the combos now show.
        LoadAddSubject()
        ' HpicCount has to be recounted before the test below that enables the default check box.
        CountH()

        ' A cell value of "1" marks the picture as the default.
        If dtg.Rows(iPic).Cells(7 + i).Value = "1" Then
            ChkPicDef.Checked = True
        Else
            ChkPicDef.Checked = False
        End If

        ' While any row is of kind "H", only an "H" picture can be marked as default. When there
        ' is none, every picture can. Cell 3 + i is grid column 4, the one CountH counts.
        If HpicCount > 0 Then
            If dtg.Rows(iPic).Cells(3 + i).Value = "H" Then
                ChkPicDef.Enabled = True
            Else
                ChkPicDef.Enabled = False
            End If
        Else
            ChkPicDef.Enabled = True
        End If

        ' Kind "L" gives nearly the whole width to the middle column. Kind "H" sizes the columns
        ' from the panel height: at a height of 600 they become 150, 300 and 150, which add up to
        ' the height.
        With TlpPic
            If dtg.Rows(iPic).Cells(3 + i).Value = "L" Then
                .ColumnStyles(0).Width = 0.2
                .ColumnStyles(1).Width = 99.6
                .ColumnStyles(2).Width = 0.2
            End If
            If dtg.Rows(iPic).Cells(3 + i).Value = "H" Then
                .ColumnStyles(0).Width = TlpPic.Height * 1.5 / 6
                .ColumnStyles(1).Width = TlpPic.Height * 3 / 6
                .ColumnStyles(2).Width = TlpPic.Height * 1.5 / 6
            End If
        End With

        ' Only the location is set here; the PictureBox loads the file from that path.
        PictureBox1.ImageLocation = FBPicFolderLocation & "\" & LblPicNameText.Text
        TlpPic.Visible = True
        TlpPicInfo.Visible = True
        BtnSave.Visible = False

        ' The delete button comes back only when some box is checked. Hiding BtnDelSure drops any
        ' pending confirmation left from an earlier row.
        If MultiSelect > 0 Then
            LblMessage.Text = ""
            BtnDel.Visible = True
        End If
        BtnDelSure.Visible = False


    End Sub

    ''' <summary>
    ''' Counts every grid row whose column 4 holds "H". With rows L, H and H the result is 2.
    ''' </summary>
    Private Sub CountH()
        Dim i As Integer
        HpicCount = 0
        For i = 0 To dtg.Rows.Count - 1
            If dtg.Rows(i).Cells(4).Value = "H" Then
                HpicCount = HpicCount + 1
            End If
        Next
    End Sub


    ''' <summary>
    ''' Expects SubNumCheck to be set by the caller and returns its answer through SubTextCheck.
    ''' </summary>
    Private Sub findSubjectNumToText()
        SubTextCheck = ""
        Dim i As Integer
        ' There is no early exit, so if a number occurs twice the last matching text wins.
        ' findSubjectTextToNum, by contrast, keeps the first match.
        For i = 0 To maxSubject - 1
            If subjectNum(i) = SubNumCheck Then
                SubTextCheck = subjectText(i)

            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the three subject lists from the subject arrays. Each list starts with an empty
    ''' entry so that a subject can be cleared.
    ''' </summary>
    Private Sub LoadAddSubject()

        CmbCategory1.Items.Clear()
        CmbCategory2.Items.Clear()
        CmbCategory3.Items.Clear()
        CmbCategory1.Items.Add("")
        CmbCategory2.Items.Add("")
        CmbCategory3.Items.Add("")

        Dim i As Integer
        For i = 0 To maxSubject - 1

            ' A subject shown in any of the three combos is left out of every list. Example: with
            ' the combos showing A, B and nothing, and subjects A, B and C, each list becomes the
            ' empty entry and C.
            If subjectText(i) = CmbCategory1.Text Or subjectText(i) = CmbCategory2.Text Or subjectText(i) = CmbCategory3.Text Then
                Continue For
            End If
            CmbCategory1.Items.Add(subjectText(i))

            If subjectText(i) = CmbCategory2.Text Or subjectText(i) = CmbCategory3.Text Then
                Continue For
            End If
            CmbCategory2.Items.Add(subjectText(i))

            If subjectText(i) = CmbCategory3.Text Then
                Continue For
            End If
            CmbCategory3.Items.Add(subjectText(i))
        Next


    End Sub


    ''' <summary>
    ''' Clicks on the header row (row index -1) are ignored. The picture is shown before its check
    ''' box is considered.
    ''' </summary>
    Private Sub dtg_CellClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellClick
        If e.RowIndex < 0 Then Exit Sub
        iPic = e.RowIndex

        ShowPic()

        TlpPicEdit.Visible = True
        ' The box flips only when this row's check-box cell is selected. The flip leaves Chksum
        ' unchanged; that count is kept by dtg_CellContentClick and ChkSelectAll_CheckedChanged.
        If dtg(0, e.RowIndex).Selected = True AndAlso dtg.Item(0, iPic).Selected = True Then
            If dtg.Item(0, iPic).Value = True Then

                dtg.Item(0, iPic).Value = False
            Else
                dtg.Item(0, iPic).Value = True
            End If
        End If
        ' BtnDel is hidden and the hint shown first. The scan below shows the button again and
        ' clears the hint if any row is checked.
        BtnDel.Visible = False

        If aLang = "Heb" Then msgStr = "לעריכת תמונה יש לסמן אותה בוי"
        If aLang = "Eng" Then msgStr = "To edit a Picture Check the Box"
        messageOnEdit()
        Dim n As Integer
        For n = 0 To dtg.Rows.Count - 1
            If dtg.Item(0, n).Value = True Then
                BtnDel.Visible = True
                LblMessage.Text = ""
            End If
        Next


    End Sub
    Private Sub dtg_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' Only column 0 changes the count. Clicks in other columns still re-run the mode choice
        ' below with the count as it was.
        If e.ColumnIndex = 0 Then
            ' EditedFormattedValue gives the state the box is about to take, before the grid
            ' commits it. True therefore means this click checked the box, so the count goes up by
            ' one.
            If dtg.Rows(e.RowIndex).Cells(e.ColumnIndex).EditedFormattedValue = True Then
                Chksum = Chksum + 1
            Else
                Chksum = Chksum - 1
            End If
        End If
        ' Chksum counts the checked boxes. It maps to MultiSelect: 0 for none, 1 for a
        ' single picture, 100 for several.
        If Chksum = 0 Then
            MultiSelect = 0
            MultiSelectFalse()

        End If
        If Chksum = 1 Then
            MultiSelect = 1
            MultiSelectOnly1()
        End If
        If Chksum > 1 Then
            MultiSelect = 100
            MultiSelectTrue()
        End If
    End Sub

    ''' <summary>
    ''' Several pictures are checked: the default check box is hidden and the lock hint is shown.
    ''' </summary>
    Private Sub MultiSelectTrue()

        ChkPicDef.Visible = False

        If aLang = "Heb" Then msgStr = "נעל מאפיין כדי לשמור אותו בכל התמונות"
        If aLang = "Eng" Then msgStr = "Lock a Caracter to Save it in All the Pictures"
        messageOnEdit()

    End Sub
    Private Sub MultiSelectOnly1()

        ChkPicDef.Visible = True

    End Sub
    ''' <summary>
    ''' Nothing is checked: the delete and save buttons are hidden and the default check box is
    ''' shown again.
    ''' </summary>
    Private Sub MultiSelectFalse()

        ChkPicDef.Visible = True
        BtnDel.Visible = False
        BtnSave.Visible = False
    End Sub

    Private Sub dtg_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellContentClick

    End Sub
    Private Sub dtg_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellLeave

    End Sub

    Private Sub dtg_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dtg.CellMouseUp

    End Sub
    Private Sub dtg_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellValueChanged

    End Sub

    ''' <summary>
    ''' Selecting all of the find text lets the next typed search replace it.
    ''' </summary>
    Private Sub dtg_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dtg.ColumnHeaderMouseClick

        txtFind.SelectAll()
        txtFind.Focus()
    End Sub

    Private Sub dtg_ColumnHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dtg.ColumnHeaderMouseDoubleClick

        Dim sortedColumn As DataGridViewColumn = dtg.Columns(e.ColumnIndex)

        ' Grid index is the table column + 1, + 2 after PicDateStr. The names must match tbl_pic
        ' columns because FindInPicTable puts userString into the SQL. Other columns leave userString unchanged.
        If sortedColumn.Index = 2 Then userString = "picname"
        If sortedColumn.Index = 9 Then userString = "pictitle"
        If sortedColumn.Index = 10 Then userString = "picdescribe"
        If sortedColumn.Index = 11 Then userString = "picdate"
        If sortedColumn.Index = 14 Then userString = "picperiod"
        If sortedColumn.Index = 15 Then userString = "userage"

        TxtFindTextDef()

    End Sub

    ''' <summary>
    ''' Up and Down move iPic by one within 0 to EditPicMax - 1. At either end the handler returns
    ''' without refreshing; with EditPicMax 5 and iPic 4, Down exits. Any other key reshows the
    ''' current picture.
    ''' </summary>
    Private Sub dtg_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtg.KeyUp

        If e.KeyCode = Keys.Up Then
            If iPic = 0 Then Exit Sub
            iPic = iPic - 1

        End If

        If e.KeyCode = Keys.Down Then
            If iPic = EditPicMax - 1 Then Exit Sub
            iPic = iPic + 1
        End If

        ShowPic()

    End Sub

    Private Sub TxtPicDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPicDate.TextChanged
        PicInfoChanged()
    End Sub

    ''' <summary>
    ''' BtnDel toggles between arming and cancelling. Its text reads Cancel, in either language,
    ''' while a deletion waits for BtnDelSure.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDel.Click

        If BtnDel.Text = "בטל" Or BtnDel.Text = "Cancel" Then
            If aLang = "Heb" Then

                BtnDel.Text = "מחק"
                BtnDelSure.Text = "אישור מחיקה"
            End If
            If aLang = "Eng" Then
                BtnDel.Text = "Delete"
                BtnDelSure.Text = "Approve Delete"
            End If
            findIfIconExistStr = FBIconPath & "\FB_End.png"
            ' The icon is loaded only when findIfIconExistBoolean is True after the check, so a
            ' missing file leaves the old image in place.
            findIfIconExist()
            If findIfIconExistBoolean Then BtnDel.BackgroundImage = System.Drawing.Bitmap.FromFile(findIfIconExistStr)
            BtnDelSure.Visible = False
            tmrMessageStop()

            Exit Sub
        End If

        Dim picx As Integer
        Dim i As Integer
        ' Counts the checked rows among the first EditPicMax rows to choose between the plural
        ' message and the single-link message. With three rows checked the English text names 3.
        For i = 0 To EditPicMax - 1
            If dtg.Rows(i).Cells(0).Value Then picx = picx + 1
        Next

        findIfIconExistStr = FBIconPath & "\FB_Undo.png"
        findIfIconExist()
        If findIfIconExistBoolean Then BtnDel.BackgroundImage = System.Drawing.Bitmap.FromFile(findIfIconExistStr)

        If aLang = "Heb" Then BtnDel.Text = "בטל"
        If aLang = "Eng" Then BtnDel.Text = "Cancel"
        BtnDelSure.Visible = True

        If picx > 1 Then
            If aLang = "Heb" Then msgStr = picx & " התמונות המסומנות יימחקו"
            If aLang = "Eng" Then msgStr = "The " & picx & " Checked Pic will Deleted"
        Else
            If aLang = "Heb" Then msgStr = "אשר למחיקת הקישור לתמונה"
            If aLang = "Eng" Then msgStr = "Approve to Delete Picture Link"

        End If

        messageOnEdit()
    End Sub

    ''' <summary>
    ''' Callers set msgStr first. Resetting snia restarts the blink cycle even if a message is
    ''' already showing.
    ''' </summary>
    Public Sub messageOnEdit()
        snia = 0
        LblMessage.Text = msgStr
        TmrMessage.Enabled = True

    End Sub

    Private Sub tmrMessageStop()
        LblMessage.Text = ""
        snia = 0
        TmrMessage.Enabled = False

    End Sub

    ''' <summary>
    ''' Odd ticks paint the text red and even ticks paint it black, so ticks 1 to 10 blink it five
    ''' times. Tick 11 clears the text, stops the timer and leaves snia at 0, so no colour line
    ''' matches. The font is set again on every tick.
    ''' </summary>
    Private Sub TmrMessage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrMessage.Tick
        snia = snia + 1
        If snia >= 11 Then
            tmrMessageStop()
        End If
        LblMessage.Font = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)
        If snia = 1 Then LblMessage.ForeColor = Color.Red
        If snia = 2 Then LblMessage.ForeColor = Color.Black
        If snia = 3 Then LblMessage.ForeColor = Color.Red
        If snia = 4 Then LblMessage.ForeColor = Color.Black
        If snia = 5 Then LblMessage.ForeColor = Color.Red
        If snia = 6 Then LblMessage.ForeColor = Color.Black
        If snia = 7 Then LblMessage.ForeColor = Color.Red
        If snia = 8 Then LblMessage.ForeColor = Color.Black
        If snia = 9 Then LblMessage.ForeColor = Color.Red
        If snia = 10 Then LblMessage.ForeColor = Color.Black
    End Sub

    Private Sub TxtFind_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub
    Private Sub txtFind_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFind.MouseClick
        txtFind.Focus()
        txtFind.SelectAll()
    End Sub
    Private Sub txtFind_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged
        ' Under 20 characters the text is used as a search prefix. From 20 characters on, the
        ' default-text mode is set and TxtFindTextDef runs, so FindInPicTable loads all pictures
        ' without a text filter.
        If Len(txtFind.Text) < 20 Then
            TxtFindSetDef = False
        Else
            TxtFindSetDef = True
            TxtFindTextDef()
        End If
        FindInPicTable()
    End Sub

    ''' <summary>
    ''' The owner column follows EditPicForm: famid or zogid are matched with m_StrFamId, and userid
    ''' with FamUserIdEdit.
    ''' </summary>
    Private Sub FindInPicTable()

        If con.State = ConnectionState.Closed Then con.Open()
        ' Clearing first makes the new rows replace the earlier result instead of being added to
        ' it.
        ds.Clear()
        Dim findByText As Boolean = False
        ' userString is joined into the SQL as a column name, while the typed text goes in as an
        ' OleDb parameter. OleDb binds "?" markers by position, so the parameter's name has no
        ' effect.
        If TxtFindSetDef = False Then
            If EditPicForm = "Family" Then
                sql = "SELECT * FROM tbl_pic where famid = " & m_StrFamId & " and " & userString & " like ? "
                findByText = True
            End If
            If EditPicForm = "Zog" Then
                sql = "SELECT * FROM tbl_pic where zogid = " & m_StrFamId & " and " & userString & " like ? "
                findByText = True
            End If
            If EditPicForm = "User" Then
                sql = "SELECT * FROM tbl_pic where  userid = " & FamUserIdEdit & " and " & userString & " like ? "
                findByText = True
            End If
        Else
            If EditPicForm = "Family" Then sql = "SELECT * FROM tbl_pic where famid = " & m_StrFamId
            If EditPicForm = "User" Then sql = "SELECT * FROM tbl_pic where userid = " & FamUserIdEdit
            If EditPicForm = "Zog" Then sql = "SELECT * FROM tbl_pic where zogid = " & m_StrFamId
        End If
        da = New OleDbDataAdapter(sql, con)
        ' Appending "%" makes the search a prefix match: typing "Sea" finds "Seaside" but not
        ' "Blue sea".
        If findByText Then da.SelectCommand.Parameters.AddWithValue("?", txtFind.Text & "%")
        da.Fill(ds, "pictures")
        EditPicMax = ds.Tables("pictures").Rows.Count
        If con.State = ConnectionState.Open Then con.Close()
        ' DoEvents processes pending window messages so that the form can repaint after the
        ' reload.
        Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Reset sets the default-text mode and hands the find box to TxtFindTextDef.
    ''' </summary>
    Private Sub BtnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReset.Click

        TxtFindSetDef = True
        TxtFindTextDef()

    End Sub

    Private Sub LblPicTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblPicTitle.Click

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter

    End Sub
    Private Sub PnlBigPicView_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Deletes every checked row one at a time. Each row's picture id from Cells(1) goes into
    ''' p_StrPicId before its DelPic call.
    ''' </summary>
    Private Sub BtnDelSure_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelSure.Click

        Dim i As Integer
        For i = 0 To dtg.Rows.Count - 1
            If dtg.Rows(i).Cells("chk").Value Then
                p_StrPicId = dtg.Rows(i).Cells(1).Value
                DelPic()
            End If
        Next

        If aLang = "Heb" Then msgStr = "התמונה " & LblPicNameText.Text & " נמחקה"
        If aLang = "Eng" Then msgStr = "Picture " & LblPicNameText.Text & " Deleted"
        messageOnEdit()

        ' The grid is reloaded by whichever loader matches EditPicForm, and ChangeColumnText then
        ' rewrites its date column.
        If EditPicForm = "User" Then GetPicsToEditUser()
        If EditPicForm = "Family" Then GetPicsToEditFamily()
        If EditPicForm = "Zog" Then GetPicsToEditZog()

        ChangeColumnText()
        AllPicHideSet()
        If aLang = "Heb" Then msgStr = "הקישור לתמונה נמחק"
        If aLang = "Eng" Then msgStr = "Picture Link Removed"
        messageOnEdit()

        ' PicEdited records that pictures have changed. If no pictures are left, the edit panel is
        ' hidden.
        PicEdited = True
        LoadPicByWho()
        If EditPicMax = 0 Then
            TlpPicEdit.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Fills column 11 from column 12 in every row. The no-date value "11/11/1111", which ShowPic
    ''' also treats as empty, becomes a blank.
    ''' </summary>
    Private Sub ChangeColumnText()
        Dim i As Integer
        For i = 0 To dtg.Rows.Count - 1
            With dtg
                If .Rows(i).Cells(12).Value = "11/11/1111" Then
                    .Rows(i).Cells(11).Value = ""
                Else
                    .Rows(i).Cells(11).Value = .Rows(i).Cells(12).Value
                End If
            End With
        Next
    End Sub

    Private Sub LstAddPic_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Switches to subject editing: the other buttons are enabled, this one is disabled and the
    ''' edit panel is hidden. frmPicSubject then opens as a modal dialog, and this handler waits
    ''' until it closes.
    ''' </summary>
    Private Sub BtnSubbjects_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSubbjects.Click
        BtnEditPic.Enabled = True
        BtnAddPic.Enabled = True
        delBtnHide()
        BtnSubbjects.Enabled = False
        TlpEditPic.Visible = False
        With frmPicSubject
            ' Right-to-left layout is used for Hebrew, and for English when aLangRtl is set.
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = RightToLeft.Yes
            Else
                .RightToLeft = RightToLeft.No
            End If
            .ShowDialog()
        End With
    End Sub

    Private Sub BtnSubbjects_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSubbjects.MouseLeave

    End Sub

    Private Sub BtnSubbjects_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnSubbjects.MouseMove

    End Sub

    ''' <summary>
    ''' Works as a one-shot delay: the timer disables itself after its first tick, so
    ''' ShowTextCategory runs once each time the timer is enabled.
    ''' </summary>
    Private Sub tmrCmbChange_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCmbChange.Tick
        ShowTextCategory()
        tmrCmbChange.Enabled = False
    End Sub

    Private Sub LblMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMessage.Click

    End Sub

    ''' <summary>
    ''' Checking sets every box and puts Chksum at the row count, so later single unchecks in
    ''' dtg_CellContentClick count down from the full selection. Unchecking clears all boxes and
    ''' resets both counters to 0.
    ''' </summary>
    Private Sub ChkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSelectAll.CheckedChanged
        If ChkSelectAll.Checked = True Then
            Dim rnext As DataGridViewRow
            For Each rnext In dtg.Rows
                With rnext
                    .Cells(0).Value = True
                End With
            Next
            If aLang = "Heb" Then ChkSelectAll.Text = "הסר הכל"
            If aLang = "Eng" Then ChkSelectAll.Text = "DeSelect All"
            TlpPicEdit.Visible = True
            TlpPicInfo.Visible = True
            BtnDel.Visible = True
            MultiSelect = 100
            Chksum = dtg.Rows.Count

        Else
            Dim rnext As DataGridViewRow
            For Each rnext In dtg.Rows
                With rnext
                    .Cells(0).Value = False
                End With
            Next
            If aLang = "Heb" Then ChkSelectAll.Text = "בחר הכל"
            If aLang = "Eng" Then ChkSelectAll.Text = "Select All"
            AllPicHideSet()
            MultiSelect = 0
            Chksum = 0
        End If
    End Sub

    Private Sub TxtPicDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtPicDate.Validating
        Dim msk As MaskedTextBox = CType(sender, MaskedTextBox)
        ' The empty mask "  /  /" means no date, so validation is skipped.
        If TxtPicDate.Text = "  /  /" Then
            Exit Sub
        End If
        ' lblDateMask and lblDateValidation are set before CheckDateValidation runs, and its
        ' outcome is read back from lblYDateSyntaxOk and y_StrDSize.
        lblDateMask = TxtPicDate.MaskFull
        lblDateValidation = TxtPicDate.Text
        CheckDateValidation()
        u_StrDSize = y_StrDSize

        If lblYDateSyntaxOk = True Then
            lblPicDateSyntaxOk = True
            TxtPicDate.BackColor = Color.White
            ' y_StrDSize "4" and "6" are partial dates. They are accepted, with a notice, before
            ' DateLocker runs.
            If y_StrDSize = "4" Then PartDMDateMessage()
            If y_StrDSize = "6" Then PartDDateMessage()
            DateLocker()

        ElseIf y_StrDSize = "1" Then
            ' Only a size of "1" turns the box yellow and clears lblPicDateSyntaxOk. Any other
            ' failed result leaves both as they were.
            TxtPicDate.BackColor = Color.Yellow
            WrongDateMessage()
            lblPicDateSyntaxOk = False
        End If
    End Sub

End Class
