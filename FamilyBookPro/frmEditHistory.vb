' Lets the user browse, search, add, edit, reorder and delete the paragraphs of the loaded
' family's history, which are rows of tbl_fam_info. GetFamilyHis fills the shared DataSet table
' "history" that the grid is bound to, and txtFind refills that same table with a LIKE search.
' Clicking a row copies its id, order and text into HisEditId, lblHisNum and TxtHis. BtnSave and
' BtnDelSure pass these values through the shared h_Str* variables to routines that write to the
' database and shift the order of the other paragraphs. AddHisStatus chooses the save path, and
' HisEdited tells BtnHome to have frmTop reload the family.
Imports OleDb
Public Class frmEditHistory
    ''' <summary>
    ''' TxtFindTextDef compares this key with "FamInfo" or "order" to choose the search caption and
    ''' which grid column to shade.
    ''' </summary>
    Dim userString As String
    ''' <summary>
    ''' Set to True by TxtFindTextDef after it places the default search caption.
    ''' </summary>
    Dim TxtFindSetDef As Boolean
    ''' <summary>
    ''' Grid row index of the last clicked row; ShowHis reads that row's cells through it.
    ''' </summary>
    Dim iHis As Integer
    ''' <summary>
    ''' Copy of the paragraph text; CountText stores its length in ContTxtNum.
    ''' </summary>
    Dim conttxt As String
    ''' <summary>
    ''' Set after any save or delete, so that BtnHome asks frmTop to reload the family on exit.
    ''' </summary>
    Dim HisEdited As Boolean

    Private Sub BtnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sets the captions for Hebrew or English from the global aLang; any other value keeps the
    ''' designer captions. The window title adds LoadFamilyFullNameStr.
    ''' </summary>
    Private Sub SetFormLang()
        If aLang = "Heb" Then
            Me.Text = "עריכה והוספה של ההיסטוריה למשפחת " & LoadFamilyFullNameStr
            BtnDel.Text = "מחק"
            BtnDelSure.Text = "אשר מחיקה"
            BtnChangeNum.Text = "שנה מיקום"
            lblPsika.Text = "פיסקה"
            BtnAddInf.Text = "הוספת מידע"
            BtnEditInf.Text = "עריכת מידע"
            BtnHome.Text = "בית"
            BtnReset.Text = "אפס"
            BtnClear.Text = "נקה"
            BtnCacnel.Text = "בטל"
            lblTextNum.Text = "מספר תווים"
            lblTextNumMax.Text = "מתוך מכסימום"
            lblFind.Text = "חיפוש לפי"

        End If
        If aLang = "Eng" Then
            Me.Text = "Edit and Add Family History of " & LoadFamilyFullNameStr
            BtnDel.Text = "Delete"
            BtnDelSure.Text = "Approve Del"
            BtnChangeNum.Text = "Relocation"
            lblPsika.Text = "section"
            BtnAddInf.Text = "Add Info"
            BtnEditInf.Text = "Edit Info"
            BtnHome.Text = "Home"
            BtnReset.Text = "Reset"
            BtnClear.Text = "Clear"
            BtnCacnel.Text = "Cancel"
            lblTextNum.Text = "Characters Num"
            lblTextNumMax.Text = "Max Characters"
            lblFind.Text = "Search By"
        End If

    End Sub

    ''' <summary>
    ''' The order matters: frmTop's actions are stopped first, then captions and grid styling are
    ''' set, then showHisToEdit defines the columns, and only then does RefreahHis load the rows and
    ''' the reorder range.
    ''' </summary>
    Private Sub frmEditHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------------------------------------------
        frmTop.StopAllFrmTopAction()
        SetFormLang()

        BtnSave.Visible = False
        '-----------------------------------------------------------------------
        AddHandler ComboBox1.SelectedIndexChanged, AddressOf ComboBox1_SelectedIndexChanged

        With dtg.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Navy
            .ForeColor = Color.White
            .Font = New Font("Tahoma", 10, FontStyle.Bold)
        End With

        '----------------------------------------------
        dtg.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        dtg.ColumnHeadersHeight = 30

        ' Assigning txtFind.Text inside TxtFindTextDef fires txtFind_TextChanged, which runs the
        ' LIKE search at once.
        If txtFind.Text = "" Then TxtFindTextDef()
        txtFind.Focus()
        txtFind.SelectAll()
        showHisToEdit()

        RefreahHis()

    End Sub
    ''' <summary>
    ''' Reloads the paragraphs and enables Edit only when at least one exists. For example, 0 rows
    ''' leaves the button disabled.
    ''' </summary>
    Private Sub RefreahHis()
        GetFamilyHis()
        If EditHisMax > 0 Then
            BtnEditInf.Enabled = True
        Else
            BtnEditInf.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Builds the grid columns by hand, with AutoGenerateColumns off. Column 0 holds the hidden
    ''' FamInfoId, 1 the order and 2 the text, and a check-box column named chk follows them.
    ''' ShowHis reads cells 0, 1 and 2 by position, so it depends on this layout.
    ''' </summary>
    Private Sub showHisToEdit()
        '--------------------------------------
        With dtg
            .AutoGenerateColumns = False
            ' Creates three plain text columns, which are then named and bound by DataPropertyName
            ' below.
            .ColumnCount = 3
            .DataSource = ds.Tables("History")
            '-----------------------------------------------------
            Dim Combo As New DataGridViewCheckBoxColumn()
            dtg.Columns.Add(Combo)
            Combo.HeaderText = "בחר"
            Combo.Name = "chk"
            ' 5 is the least width a column takes: .NET raises a smaller width to it, Mono throws.
            Combo.Width = 5

            '---------------------------------------
            .Columns(0).Name = "FamInfoId"
            .Columns(0).HeaderText = "His Id"
            .Columns(0).DataPropertyName = "FamInfoId"
            .Columns(0).Width = 5
            .Columns(0).Visible = False
            '-----------------------------------------

            .Columns(1).Name = "order"
            If aLang = "Heb" Then .Columns(1).HeaderText = "מס"
            If aLang = "Eng" Then .Columns(1).HeaderText = "Num"
            .Columns(1).DataPropertyName = "order"
            .Columns(1).Width = 30
            .Columns(1).Visible = True

            .Columns(2).Name = "FamInfo"
            If aLang = "Heb" Then .Columns(2).HeaderText = "היסטוריה"
            If aLang = "Eng" Then .Columns(2).HeaderText = "History"
            .Columns(2).DataPropertyName = "FamInfo"
            .Columns(2).Width = 360
            .Columns(2).Visible = True
            '---------------------------------------------------------

            .Sort(.Columns("order"), System.ComponentModel.ListSortDirection.Ascending)
            ' The rows stay sorted ascending by order; only the arrow in the header is hidden.
            .Columns("order").HeaderCell.SortGlyphDirection = SortOrder.None
            '------------------------------------------------------
        End With

    End Sub
    ''' <summary>
    ''' Turns every column white first, so that only the column picked by userString remains shaded.
    ''' </summary>
    Private Sub TxtFindTextDef()
        Dim iCol As Integer
        For iCol = 0 To dtg.Columns.Count - 1
            dtg.Columns(iCol).DefaultCellStyle.BackColor = Color.White
        Next iCol

        '------------------------------------------------
        If userString = "FamInfo" Then
            If aLang = "Heb" Then
                txtFind.Text = "מידע היסטורי"
                lblFind.Text = "מידע היסטורי"
            End If
            If aLang = "Eng" Then
                txtFind.Text = "History"
                lblFind.Text = "History"
            End If
            dtg.Columns(1).DefaultCellStyle.BackColor = Color.LightGray

        End If
        '------------------------------------------------
        If userString = "order" Then
            If aLang = "Heb" Then
                txtFind.Text = "סדר"
                lblFind.Text = "סדר"
            End If
            If aLang = "Eng" Then
                txtFind.Text = "Order"
                lblFind.Text = "Order"
            End If
            dtg.Columns(2).DefaultCellStyle.BackColor = Color.LightGray


        End If
        ' Marks the search box as holding the default caption, and selects it so the first
        ' keystroke replaces it.
        TxtFindSetDef = True
        txtFind.SelectAll()
        txtFind.Focus()

    End Sub
    ''' <summary>
    ''' Opens the shared connection only if it is closed and closes it afterwards, so con is left
    ''' closed. ds.Clear empties every table of the shared DataSet before the refill.
    ''' </summary>
    Private Sub GetFamilyHis()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        ' When m_StrFamId is 0 no query runs, the tables stay empty and EditHisMax keeps its
        ' previous value.
        If m_StrFamId <> 0 Then
            sql = "SELECT * FROM tbl_fam_info where famid = " & loadedFamId
            da = New OleDb.OleDbDataAdapter(sql, con)
            da.Fill(ds, "history")
            ' The brackets are needed because order is a reserved SQL word.
            ds.Tables("history").DefaultView.Sort = "[order]"
            ' The number of paragraphs for this family. It sets the combo range and the number
            ' given to a new paragraph.
            EditHisMax = ds.Tables("history").Rows.Count
            '---------------------------------------------------------------------

        End If
        If con.State = ConnectionState.Open Then
            con.Close()
        End If

        ' The combo offers positions 1 to EditHisMax; with 4 paragraphs the items are 1, 2, 3 and
        ' 4.
        ComboBox1.Items.Clear()

        For I As Integer = 1 To EditHisMax
            ComboBox1.Items.Add(I)
        Next

    End Sub

    ''' <summary>
    ''' Turns frmTop's timer back on. Only when a save or delete happened does it set LoadOrRefresh
    ''' to "Refresh" and reload the family before closing.
    ''' </summary>
    Private Sub BtnHome_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHome.Click
        frmTop.TmrActionEnable()
        If HisEdited Then
            LoadOrRefresh = "Refresh"
            frmTop.loadFamily()

        End If
        Me.Close()
        frmTop.BringToFront()
    End Sub

    ''' <summary>
    ''' Returns delete to its unconfirmed first step and clears any message.
    ''' </summary>
    Private Sub resetDelBtn()
        BtnDelSure.Visible = False
        BtnDel.Visible = True
        tmrMessageStop()
    End Sub
    ''' <summary>
    ''' Hides and clears the reorder controls that BtnChangeNum opened.
    ''' </summary>
    Private Sub resetChangeNumBtn()
        ComboBox1.Visible = False
        lblSetBefore.Visible = False
        lblChangeNum.Text = ""
        lblChangeNum.Visible = False
        tmrMessageStop()
    End Sub

    ''' <summary>
    ''' A RowIndex below 0 is a click on the header, which selects no paragraph.
    ''' </summary>
    Private Sub dtg_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellClick
        tmrMessageStop()

        If e.RowIndex < 0 Then Exit Sub


        iHis = e.RowIndex
        ShowHis()

        conttxt = TxtHis.Text
        '-----------------------------------------------------------------------
        CountText()
        lblTxtCount.Text = ContTxtNum

        ' Presetting the combo to the current number means the comparisons in
        ' ComboBox1_SelectedIndexChanged and BtnSave see no move until the user picks another
        ' position.
        ComboBox1.Text = lblHisNum.Text
        TlpHisInfo.Visible = True
    End Sub
    ''' <summary>
    ''' Loads the clicked row's id, order and text by cell position into the fields that BtnSave and
    ''' BtnDelSure use.
    ''' </summary>
    Private Sub ShowHis()
        HisEditId = dtg.Rows.Item(iHis).Cells(0).Value
        lblHisNum.Text = CStr(dtg.Rows.Item(iHis).Cells(1).Value)
        TxtHis.Text = dtg.Rows.Item(iHis).Cells(2).Value
        ' This runs after TxtHis.Text is set. That assignment fires TxtHis_TextChanged, which
        ' shows Save, so hiding it here keeps Save hidden until the user changes something.
        BtnSave.Visible = False
        BtnDel.Visible = True
        BtnDelSure.Visible = False
    End Sub
    ''' <summary>
    ''' Reset to 0 whenever a message is started or stopped.
    ''' </summary>
    Dim snia As Integer

    ''' <summary>
    ''' Clears the message and disables TmrMessage.
    ''' </summary>
    Private Sub tmrMessageStop()

        LblMessage.Text = ""
        snia = 0
        TmrMessage.Interval = 100
        TmrMessage.Enabled = False

    End Sub

    Private Sub dtg_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellContentClick

    End Sub

    '--count text
    Dim ContTxtNum As Integer

    ''' <summary>
    ''' Len returns 0 for a Nothing string, so an empty paragraph counts 0.
    ''' </summary>
    Private Sub CountText()
        ContTxtNum = Len(conttxt)

    End Sub
    ''' <summary>
    ''' Either "Add" or "Edit", set by the two mode buttons. BtnSave and TxtHis_TextChanged branch
    ''' on it, and before either button is clicked it matches neither branch.
    ''' </summary>
    Private AddHisStatus As String


    ''' <summary>
    ''' Prepares a blank paragraph numbered one past the last. With 4 existing paragraphs the label
    ''' shows 5 and the combo shows 4, so a save without a change appends at the end.
    ''' </summary>
    Private Sub BtnAddInf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddInf.Click
        tmrMessageStop()
        AddHisStatus = "Add"
        BtnAddInf.Enabled = False
        ' Refreshing first makes EditHisMax current before it is used for the label and the combo.
        RefreahHis()
        ' Clearing the text fires TxtHis_TextChanged, which shows Save and Clear; lines further
        ' down hide them again until the user types.
        TxtHis.Text = ""
        lblHisNum.Text = CStr((EditHisMax) + 1)
        BtnChangeNum.Visible = True
        TlpHisInfo.Visible = True
        tlpAdd.Visible = True
        TlpDtg.Visible = False

        BtnDel.Visible = False

        ComboBox1.Text = CStr(EditHisMax)
        ' With no paragraphs there is nothing to place the new one relative to, so relocation is
        ' hidden.
        If EditHisMax = 0 Then BtnChangeNum.Visible = False
        '---------------save button name ------------------
        If aLang = "Heb" Then
            BtnSave.Text = "שמור"
        Else
            BtnSave.Text = "Save"

        End If
        '-----------------------------------------------------------------------------------
        BtnSave.Visible = False
        lblChangeNum.Visible = False
        '-----------clear button--------------------------
        BtnClear.Visible = False

    End Sub
    ''' <summary>
    ''' Row count set by GetFamilyHis. txtFind_TextChanged does not update it, so a search does not
    ''' change it.
    ''' </summary>
    Private EditHisMax As Integer

    Private Sub TmrMessage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrMessage.Tick

    End Sub

    Private Sub TlpHisInfo_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpHisInfo.Paint

    End Sub

    Private Sub TlpTop_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpTop.Paint

    End Sub

    Private Sub tlpCharacterNum_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tlpCharacterNum.Paint

    End Sub

    ''' <summary>
    ''' Switches to choosing a paragraph from the grid. The edit panel stays hidden until a row is
    ''' clicked.
    ''' </summary>
    Private Sub BtnEditInf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditInf.Click
        tmrMessageStop()
        AddHisStatus = "Edit"
        BtnEditInf.Enabled = False
        BtnAddInf.Enabled = True
        tlpAdd.Visible = True

        TlpHisInfo.Visible = False
        TlpDtg.Visible = True
        '---------save button name ------------------
        If aLang = "Heb" Then
            BtnSave.Text = "עדכן"
        Else : BtnSave.Text = "Update"
        End If
        '-----------------------------------------------------------------------------------
    End Sub


    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        TxtHis.Text = ""

    End Sub

    ''' <summary>
    ''' The first step of a two-step delete: BtnDel is swapped for BtnDelSure and a confirmation
    ''' prompt is shown. The reorder controls are closed first.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click

        resetChangeNumBtn()
        BtnDel.Visible = False
        BtnDelSure.Visible = True
        '-------------------------------------------
        If aLang = "Heb" Then msgStr = "אשר למחיקת המידע"
        If aLang = "Eng" Then msgStr = "Approve to Delete The Information"

        '-----------------------------------------------------------------------------------
        messageOnTop()
    End Sub
    ''' <summary>
    ''' Shows msgStr and starts TmrMessage with a one-second interval.
    ''' </summary>
    Private Sub messageOnTop()
        TmrMessage.Interval = 1000
        TmrMessage.Enabled = True
        snia = 0

        LblMessage.Text = msgStr
    End Sub

    Private Sub TxtHis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtHis.TextChanged
        ' ContTxtNum still holds the count from the previous change. Only a count over 254, the
        ' TxtHis.MaxLength, makes this handler return before recounting or showing Save.
        If ContTxtNum > 254 Then Exit Sub
        ' In edit mode, typing cancels a pending delete confirmation and closes the reorder
        ' controls.
        If AddHisStatus = "Edit" Then
            resetDelBtn()
            resetChangeNumBtn()
        End If
        '-----------------------------------------------------------------------------------
        conttxt = TxtHis.Text
        CountText()
        lblTxtCount.Text = ContTxtNum
        BtnSave.Visible = True
        '----------------------------------
        BtnClear.Visible = True
        '-------------------------------------------
        If EditHisMax = 0 Then BtnChangeNum.Visible = False
        '-------------------------------------------

    End Sub
    ''' <summary>
    ''' The FamInfoId of the clicked row, set in ShowHis. The edit save and the delete both use it
    ''' to find the record.
    ''' </summary>
    Dim HisEditId As Integer
    '-------------------------------------------

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' The text is copied to the shared h_StrHisText before either branch, so both the add path
        ' and the edit path use it.
        h_StrHisText = TxtHis.Text
        '------------------------------------------
        '--Edit

        If AddHisStatus = "Edit" Then
            ' The text is written first with its current order; a move, if any, is applied after
            ' that.
            h_StrHisId = HisEditId
            h_StrHisOrder = CInt(lblHisNum.Text)

            UpdateEdithisInfo()
            '---------reorder-----------------------
            If ComboBox1.Text <> lblHisNum.Text Then
                '-change order start from 1 to index starts from zero-------
                h_StrHisOrder = CInt(ComboBox1.Text)
                '-new order set up--------------
                h_StrHisOrderOld = lblHisNum.Text - 1
                '-old order setup------------
                reArangeFamilyHisOrderBetween()
                ' reArangeFamilyHisOrderBetween runs before ChangehisPosition. h_StrHisOrder is
                ' the chosen position as shown, and h_StrHisOrderOld is the label number minus
                ' one, so moving paragraph 3 to position 1 passes 1 and 2.
                ChangehisPosition()
                ' The combo, the label and the shared order values are set back to 0 so that old
                ' values do not carry into the next save.
                ComboBox1.Text = "0"
                '----------------------------------------
                lblHisNum.Text = "0"
                h_StrHisOrder = 0
                h_StrHisOrderOld = 0


                lblChangeNum.Text = ""
                lblChangeNum.Visible = False
                ComboBox1.Visible = False
                lblSetBefore.Visible = False
            End If
            '-------------------------------------
            If aLang = "Heb" Then msgStr = "המידע עודכן"
            If aLang = "Eng" Then msgStr = "Information Updated"
        End If

        '--------------------------------------------------
        '--Add
        If AddHisStatus = "Add" Then
            ' Both sides compare as numbers. With 4 paragraphs the label shows 5 and the combo
            ' defaults to 4, and 4 + 1 = 5 appends at the end. Picking 2 inserts before paragraph
            ' 2: orders from 2 on move up one and the new paragraph takes order 2.
            If lblHisNum.Text <> ComboBox1.Text + 1 Then
                ' h_StrHisId carries the chosen position here, not a record id, into
                ' reArangeFamilyHisOrderPlus.
                h_StrHisId = ComboBox1.Text

                '------------------------------------
                reArangeFamilyHisOrderPlus()
                '------------------------------------
                h_StrHisOrder = ComboBox1.Text
                '-------------- check order -------------------------------------
                If h_StrHisOrder = 0 Then h_StrHisOrder = 1
                '----------------------------------------------------------------
            Else : h_StrHisOrder = CInt(lblHisNum.Text)
            End If

            '-----
            SaveFamilyHis()
            '-------------------------------------
            If aLang = "Heb" Then msgStr = "המידע נשמר"
            If aLang = "Eng" Then msgStr = "Information Saved"
            ' Add was disabled by BtnAddInf_Click and is enabled again only after a successful
            ' add.
            BtnAddInf.Enabled = True
        End If


        BtnSave.Visible = False
        TlpHisInfo.Visible = False

        resetChangeNumBtn()
        resetDelBtn()
        '-----------------------------------------------------------------------------------
        messageOnTop()

        ' Marks that the database changed, so that BtnHome reloads the family.
        HisEdited = True
        ' Reloads the grid, EditHisMax and the combo range so they match the new order.
        RefreahHis()
    End Sub

    ''' <summary>
    ''' Closes the panel and the reorder controls without writing anything.
    ''' </summary>
    Private Sub BtnCacnel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCacnel.Click
        BtnSave.Visible = False
        TlpHisInfo.Visible = False
        tmrMessageStop()
        ComboBox1.Visible = False
        lblSetBefore.Visible = False
        BtnChangeNum.Visible = False
    End Sub

    Private Sub BtnEndOfText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEndOfText.Click
        TxtHis.Focus()
        TxtHis.Select(TxtHis.Text.Length, 0)
    End Sub

    Private Sub BtnStartOfText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStartOfText.Click
        TxtHis.Focus()
        TxtHis.Select(0, 0)
    End Sub

    ''' <summary>
    ''' Shows Save as soon as a position different from the current one is chosen. The combo items
    ''' are integers, so the compared text is for example "3".
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '----------------------------------------
        If ComboBox1.Text <> lblHisNum.Text Then
            BtnSave.Visible = True
            BtnClear.Visible = True
            lblChangeNum.Visible = True
        End If
        '-----------------------------------------------
    End Sub

    Private Sub BtnAllignHeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAllignHeb.Click
        TxtHis.Focus()
        TxtHis.TextAlign = HorizontalAlignment.Left
    End Sub

    Private Sub BtnAllignEng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAllignEng.Click
        TxtHis.Focus()
        TxtHis.TextAlign = HorizontalAlignment.Right
    End Sub

    ''' <summary>
    ''' Empties the whole shared DataSet and refills "history" with only the matching rows.
    ''' EditHisMax and the combo keep the full-list values.
    ''' </summary>
    Private Sub txtFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()

        sql = "SELECT * FROM tbl_fam_info where faminfo like ? and famid = ?"
        da = New OleDb.OleDbDataAdapter(sql, con)
        ' The wildcards go into the parameter value, so the text is matched anywhere inside
        ' faminfo, among the loaded family's rows. It runs on every change of txtFind, including
        ' text set by code.
        da.SelectCommand.Parameters.AddWithValue("@faminfo", "%" & txtFind.Text & "%")
        da.SelectCommand.Parameters.AddWithValue("@famid", loadedFamId)
        da.Fill(ds, "history")
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        ' The panel is hidden because the paragraph it showed may no longer be in the results.
        TlpHisInfo.Visible = False

    End Sub

    ''' <summary>
    ''' Clearing txtFind first fires the search with "%%", which matches every row of the family.
    ''' GetFamilyHis then reloads the full list and recounts.
    ''' </summary>
    Private Sub BtnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReset.Click
        txtFind.Text = ""
        GetFamilyHis()

    End Sub

    Private Sub BtnHeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeb.Click
        ' HebrewInput and EnglishInput are InputLanguage values held outside this class.
        System.Windows.Forms.InputLanguage.CurrentInputLanguage = HebrewInput
        TxtHis.Focus()
    End Sub

    Private Sub BtnEng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEng.Click
        System.Windows.Forms.InputLanguage.CurrentInputLanguage = EnglishInput
        TxtHis.Focus()

    End Sub

    Private Sub lblChangeNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblChangeNum.Click

    End Sub

    Private Sub lblReplaceOrSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Opens the position chooser. In edit mode it first cancels any pending delete confirmation.
    ''' </summary>
    Private Sub BtnChangeNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChangeNum.Click

        If AddHisStatus = "Edit" Then resetDelBtn()
        '-------------------------------------------
        lblSetBefore.Visible = True


        ComboBox1.Visible = True
    End Sub

    ''' <summary>
    ''' The order of steps matters. The row is deleted by its record id, and then h_StrHisId is
    ''' reused to pass the deleted paragraph's order number to reArangeFamilyHisOrder.
    ''' </summary>
    Private Sub BtnDelSure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelSure.Click

        h_StrHisId = HisEditId
        DeleteFamilyHis()
        h_StrHisId = lblHisNum.Text
        reArangeFamilyHisOrder()

        TlpHisInfo.Visible = False
        BtnDel.Visible = False
        BtnDelSure.Visible = False
        If aLang = "Heb" Then msgStr = "הפיסקה נמחקה"
        If aLang = "Eng" Then msgStr = "Paragraph Deleted"
        messageOnTop()
        HisEdited = True
        ' Reloads the data so the grid and the combo range reflect the removed paragraph.
        RefreahHis()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub lblSetBefore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSetBefore.Click

    End Sub



    Private Sub frmEditHistory_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' ColorSelectInt is used as a condition: any nonzero value recolors the controls on every
        ' repaint.
        If ColorSelectInt Then setColor()

    End Sub
    ''' <summary>
    ''' Uses three shades: ColorSelectIntHigh for the top panel, ColorSelectInt for the buttons and
    ''' ColorSelectIntLow for TlpUp.
    ''' </summary>
    Private Sub setColor()
        TlpTop.BackColor = Color.FromArgb(ColorSelectIntHigh)
        BtnDel.BackColor = Color.FromArgb(ColorSelectInt)
        BtnDelSure.BackColor = Color.FromArgb(ColorSelectInt)
        BtnChangeNum.BackColor = Color.FromArgb(ColorSelectInt)
        BtnAddInf.BackColor = Color.FromArgb(ColorSelectInt)
        BtnEditInf.BackColor = Color.FromArgb(ColorSelectInt)
        BtnHome.BackColor = Color.FromArgb(ColorSelectInt)
        BtnReset.BackColor = Color.FromArgb(ColorSelectInt)
        BtnClear.BackColor = Color.FromArgb(ColorSelectInt)
        BtnCacnel.BackColor = Color.FromArgb(ColorSelectInt)
        BtnEndOfText.BackColor = Color.FromArgb(ColorSelectInt)
        BtnStartOfText.BackColor = Color.FromArgb(ColorSelectInt)
        BtnAllignEng.BackColor = Color.FromArgb(ColorSelectInt)
        BtnAllignHeb.BackColor = Color.FromArgb(ColorSelectInt)
        BtnHeb.BackColor = Color.FromArgb(ColorSelectInt)
        BtnEng.BackColor = Color.FromArgb(ColorSelectInt)
        BtnSave.BackColor = Color.FromArgb(ColorSelectInt)
        TlpUp.BackColor = Color.FromArgb(ColorSelectIntLow)

    End Sub
End Class
