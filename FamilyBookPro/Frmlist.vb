' Lists families from tbl_fam or family members from tbl_user in one grid, filters it as the user
' types, and acts on a clicked row according to the mode the caller left in FormFocusList. Load
' maps that mode onto FormFocusFrmListSet and userString, builds the columns and fills the grid.
' Each keystroke reruns a prefix query, and shortFamilyDtg or shortUsersDtg rewrite the display
' columns after every refill or sort. All queries share the module-level con, ds, da, sql and
' MaxRows, so each one clears ds first, which also empties the table the grid shows. Row and
' button actions finish through CloseList.
Imports System.ComponentModel
Imports OleDb

Public Class Frmlist
    ''' <summary>
    ''' Counts Timer1 ticks while lblExplain flashes a refusal message. Every refusal resets it to 0
    ''' before enabling the timer, and Timer1_Tick stops the timer when the count reaches 10.
    ''' </summary>
    Private snia As Integer
    ''' <summary>
    ''' Grid mode this form set up: ShowFamilyList, ShowFamilyTree, ShowUsersList or ShowUsersTree.
    ''' Search, sort, reformatting and Excel export branch on it. The caller's FormFocusList keeps
    ''' the finer mode, so DeleteFamily, DefFamilyList and link mode all run here as ShowFamilyList.
    ''' </summary>
    Dim FormFocusFrmListSet As String
    ''' <summary>
    ''' True while txtFind holds a hint instead of typed text. The find routines then drop the WHERE
    ''' clause and load the whole table.
    ''' </summary>
    Dim TxtFindSetDef As Boolean
    ''' <summary>
    ''' "Asc" or "Des" toggle shared by every double-click sort. It starts as Nothing, so the first
    ''' double-click on any date or gender header sorts descending, and the next one on any such
    ''' header flips the direction.
    ''' </summary>
    Dim SortDirect As String
    ''' <summary>
    ''' Direction last applied by a double-click sort, or Ascending when a list is built. BtnReset
    ''' reuses it for the id sort.
    ''' </summary>
    Dim SortDirection As System.ComponentModel.ListSortDirection
    ''' <summary>
    ''' Lower-case field name the search is keyed on. It selects the field placed first in the LIKE
    ''' expression, the greyed column and the hint text, and the family and user lists use different
    ''' name sets.
    ''' </summary>
    Dim userString As String
    Dim SearchBy As String
    ''' <summary>
    ''' Child count of the family being deleted, read from column 6 of its tbl_fam row. It bounds
    ''' the child-slot loops in the delete check and in DelFamilyApprove.
    ''' </summary>
    Dim GetFamilyUsersNum As Integer
    ''' <summary>
    ''' User id for each slot of the family being deleted, indexed by the slot number in column 3 of
    ''' tbl_child_fam. Slots 1 to GetFamilyUsersNum are walked as children, and 21 and 22 are walked
    ''' separately; the link messages call 21 the father and 22 the mother. A slot number above 24
    ''' throws IndexOutOfRangeException.
    ''' </summary>
    Dim c_StrUsersId(24) As Integer
    ''' <summary>
    ''' For each slot, the family id from column 4 of tbl_child_fam. A nonzero entry means that
    ''' member is linked to another family, and the deletion is refused.
    ''' </summary>
    Dim c_StrUsersLoadFamId(24) As Integer
    ''' <summary>
    ''' Family id clicked in DeleteFamily mode. GetFamilyUsersNumber and CheckFamilyUsersId query
    ''' with it, and DelFamilyApprove copies it into m_StrFamId.
    ''' </summary>
    Dim c_StrFamId As Integer

    ''' <summary>
    ''' Applies Hebrew or English captions; for any other aLang value the designer texts stay. Load
    ''' replaces the title afterwards for link and delete modes, so this call must come before those
    ''' lines.
    ''' </summary>
    Private Sub SetFormLang()

        ''''''''''Hebrew'''''
        If aLang = "Heb" Then
            Text = "חיפוש"

            If FormFocusList = "ShowFamilyList" Then Text = "חיפוש אחר משפחה"
            If FormFocusList = "ShowUsersList" Then Text = "חיפוש אחר בן משפחה"
            If FormFocusList = "ShowUsersTree" Then Text = "בחר למי לבנות את העץ המשפחתי"
            If FormFocusList = "ShowFamilyTree" Then Text = "בחר במשפחה לבנות את העץ שלה"

            BtnClose.Text = "בית"
            BtnHome.Text = "בית"
            BtnHelp.Text = "עזרה"
            BtnReset.Text = "איפוס"
            BtnExcel.Text = "אקסל"

            lblExplain.Text = "לחיצה אחת למיון - שתי לחיצות לחיפוש"
            lblHelp.Text = "כדי למיין ולחפש לפי העמודה" & vbNewLine & "לחץ לחיצה כפולה על הכותרת של כל עמודה" & vbNewLine _
            & vbNewLine & "כדי למיין לפי העמודה" & vbNewLine & "לחץ לחיצה אחת על הכותרת של כל עמודה" _
            & vbNewLine & vbNewLine & "לחיצה מימין לרשימה תציג את המשפחה"
            lblWarning1.Text = "המשפחה עם בני המשפחה יימחקו"
            lblWarning2.Text = "כמו כן יימחקו נתונים וקישורים לתמונות ווידאו"
            BtnCancelDelFam.Text = "בטל"
            BtnFamilyApproveDel.Text = "מחק משפחה"
            lbl5.Text = "למחיקת התמונות עצמן, הפעל את ניהול קבצים"
            CheckBox1.Text = "הצג את המשפחה בלחיצה"

        End If

        ''''''''English''''''
        If aLang = "Eng" Then
            Text = "Search"

            If FormFocusList = "ShowFamilyList" Then Text = "Search for a Family"
            If FormFocusList = "ShowUsersList" Then Text = "Search for a Realative"
            If FormFocusList = "ShowUsersTree" Then Text = "Select to Whom to Bulit the Family Tree"
            If FormFocusList = "ShowFamilyTree" Then Text = "Select a Family to Bulit a Tree for"

            BtnClose.Text = "Home"
            BtnHome.Text = "Home"
            BtnHelp.Text = "Help"
            BtnReset.Text = "Reset"
            BtnExcel.Text = "Excel"

            lblExplain.Text = "One Click to Sort - Two Clicks to Search"
            lblHelp.Text = "To Sort and Search By Column" & vbNewLine & "Double Click on the Title of each Column" & vbNewLine _
            & vbNewLine & "To Sort a By Column" & vbNewLine & "Click Once on the Title of each Column" _
            & vbNewLine & vbNewLine & "Click on the Right to Load a Family"

            lblWarning1.Text = "The Whole Family will be Deleted"
            lblWarning2.Text = "Data and Links to Pictures and Video will Deleted too"
            BtnCancelDelFam.Text = "Cancel"
            BtnFamilyApproveDel.Text = "Del Family"
            lbl5.Text = "To Delete the Picture Files, Use File Manage"
            CheckBox1.Text = "Show Family on Click"

        End If


    End Sub

    ''' <summary>
    ''' Order matters here. frmTop's actions are stopped first, and CloseList re-enables them.
    ''' Captions are set before the mode titles replace them. The grid is built before the header
    ''' style and the final hint, which needs both FormFocusFrmListSet and userString.
    ''' </summary>
    Private Sub Frmlist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        frmTop.StopAllFrmTopAction()

        ' The form sits below frmTop's family-list button, 5/3 of the button height down, and
        ' takes 4/5 of HReso and 3/4 of WReso. For example, 900 by 1600 gives a form 720 high and
        ' 1200 wide.
        Me.Top = frmTop.BtnShowFamilyList.Top + frmTop.BtnShowFamilyList.Height * 5 / 3
        Me.Height = HReso * 4 / 5
        Me.Width = WReso * 3 / 4

        ' In right-to-left layouts the form's right edge lines up with the button's right edge.
        ' Otherwise the two button-width terms cancel and the left edge sits 10 px right of the
        ' button's left edge, so a button at Left 300 gives Left 310.
        If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
            Me.Left = frmTop.BtnShowFamilyList.Left + frmTop.BtnShowFamilyList.Width - Me.Width
        Else
            Me.Left = frmTop.BtnShowFamilyList.Left + frmTop.BtnShowFamilyList.Width - frmTop.BtnShowFamilyList.Width + 10
        End If

        SetFormLang()
        ' Checked by default so a row click acts at once. The tree modes hide the box but leave it
        ' checked, so their clicks still act.
        CheckBox1.Checked = True

        TlpTop.Dock = DockStyle.Fill

        ' When ExcelAppExist is False the export button is disabled, so the export handler can't
        ' be reached.
        If ExcelAppExist = False Then BtnExcel.Enabled = False

        ' FormFocusFrmListSet is still unset at this point, so this call only marks the box as
        ' holding a hint. The hint text and the column highlight come from the call near the end
        ' of Load, which runs when the box is empty.
        TxtFindSetDef = True
        TxtFindTextDef()

        ' Four caller modes share the family grid and all run as ShowFamilyList. They differ only
        ' in the title and in what the row-click handler does.
        If FormFocusList = "ShowFamilyList" Or FormFocusList = "ShowFamilyListChooseExistFam" Or FormFocusList = "DeleteFamily" Or FormFocusList = "DefFamilyList" Then
            userString = "familyname"
            FormFocusFrmListSet = "ShowFamilyList"
            ShowFamilyList()
        End If

        ' Tree modes only pick one row for frmTree, so the checkbox and the export are hidden.
        If FormFocusList = "ShowFamilyTree" Or FormFocusList = "ShowUsersTree" Then
            CheckBox1.Visible = False
            BtnExcel.Visible = False
        End If

        If FormFocusList = "ShowFamilyTree" Then
            userString = "familyname"
            FormFocusFrmListSet = "ShowFamilyTree"
            ShowFamilyList()
        End If

        ' Both user modes start keyed on the first name; ShowUsersTree differs only when a row is
        ' clicked.
        If FormFocusList = "ShowUsersList" Or FormFocusList = "ShowUsersTree" Then
            userString = "userbname"

            If FormFocusList = "ShowUsersList" Then FormFocusFrmListSet = "ShowUsersList"
            If FormFocusList = "ShowUsersTree" Then FormFocusFrmListSet = "ShowUsersTree"
            ShowUsersList()
        End If

        If FormFocusList = "ShowFamilyListChooseExistFam" Then
            If aLang = "Heb" Then Text = "קישור בין משפחות"
            If aLang = "Eng" Then Text = "Link between Families"
        End If

        If FormFocusList = "DeleteFamily" Then
            If aLang = "Heb" Then Text = "מחיקת משפחה"
            If aLang = "Eng" Then Text = "Delete a Family"
        End If


        With dtg.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Navy
            .ForeColor = Color.White
            .Font = New Font("Tahoma", 10, FontStyle.Bold)
        End With

        ' EnableResizing lets the fixed 30 px header height set below take effect.
        dtg.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        dtg.ColumnHeadersHeight = 30

        If txtFind.Text = "" Then TxtFindTextDef()

        ' The box gets focus with all its text selected, so the first keystroke replaces the hint.
        txtFind.Focus()
        txtFind.SelectAll()

    End Sub


    ''' <summary>
    ''' Reloads the whole tbl_fam into the ds table "familys", which the grid is bound to. It opens
    ''' con only when closed and leaves it closed. ds.Clear empties every table in the shared
    ''' DataSet, not only this one.
    ''' </summary>
    Private Sub ShowFamilyListSql()

        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        sql = "SELECT * FROM tbl_fam"
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "familys")
        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Columns are defined by index, and the rest of the form reads cells by these numbers (0 id, 9
    ''' var1, 11 raw date, 12 var4 code), so the order must not change. Widths scale from an 850 px
    ''' design: a 1275 px form gives 1275 / 850 × 120 = 180 px for a 120 column. AutoGenerateColumns
    ''' False keeps the table's other fields out of the grid.
    ''' </summary>
    Private Sub ShowFamilyList()

        Call ShowFamilyListSql()

        Dim qh, dtgw As Integer
        qh = Me.Width
        dtgw = 850

        With dtg
            .AutoGenerateColumns = False
            .ColumnCount = 13

            '0
            .Columns(0).Name = "FamId"
            .Columns(0).HeaderText = "Family Id"
            ' Hidden, but the row click reads it as the family id.
            .Columns(0).DataPropertyName = "famid"
            .Columns(0).Visible = False

            '1
            .Columns(1).Name = "FamilyName"
            If aLang = "Heb" Then .Columns(1).HeaderText = "שם המשפחה"
            If aLang = "Eng" Then .Columns(1).HeaderText = "Family Name"
            .Columns(1).DataPropertyName = "FamilyName"
            .Columns(1).Width = qh / dtgw * 120
            .Columns(1).Visible = True

            '2
            .Columns(2).Name = "FatherName"
            If aLang = "Heb" Then .Columns(2).HeaderText = "שם האב"
            If aLang = "Eng" Then .Columns(2).HeaderText = "Father N"
            .Columns(2).DataPropertyName = "FatherName"
            .Columns(2).Width = qh / dtgw * 120
            .Columns(2).Visible = True

            '3
            .Columns(3).Name = "MotherName"
            If aLang = "Heb" Then .Columns(3).HeaderText = "שם האם"
            If aLang = "Eng" Then .Columns(3).HeaderText = "Mother N"
            .Columns(3).DataPropertyName = "MotherName"
            .Columns(3).Width = qh / dtgw * 120
            .Columns(3).Visible = True

            '4
            .Columns(4).Name = "FamilyOldName"
            If aLang = "Heb" Then .Columns(4).HeaderText = "שם נעורים"
            If aLang = "Eng" Then .Columns(4).HeaderText = "Youth N"
            .Columns(4).DataPropertyName = "FamilyOldName"
            .Columns(4).Width = qh / dtgw * 120
            .Columns(4).Visible = True

            '5
            .Columns(5).Name = "weddates"
            If aLang = "Heb" Then .Columns(5).HeaderText = "ת.נ. לועזי"
            If aLang = "Eng" Then .Columns(5).HeaderText = "Wedding D"
            .Columns(5).DataPropertyName = "weddates"
            .Columns(5).Width = qh / dtgw * 120
            .Columns(5).Visible = True

            '6
            .Columns(6).Name = "HebWedDate"
            If aLang = "Heb" Then .Columns(6).HeaderText = "ת.נ. עברי"
            If aLang = "Eng" Then .Columns(6).HeaderText = "Hebrew D"
            ' The Hebrew date column shows str2 only when the shared ShowHebDates holds the string
            ' "True". Otherwise the column shrinks to its minimum width and is hidden.
            .Columns(6).DataPropertyName = "str2"
            If ShowHebDates = "True" Then
                .Columns(6).Width = qh / dtgw * 120
                .Columns(6).Visible = True
            Else
                .Columns(6).Width = .Columns(6).MinimumWidth
                .Columns(6).Visible = False
            End If

            '7
            .Columns(7).Name = "ChildNum"
            If aLang = "Heb" Then .Columns(7).HeaderText = "ילדים"
            If aLang = "Eng" Then .Columns(7).HeaderText = "Child"
            .Columns(7).DataPropertyName = "ChildNum"
            .Columns(7).Width = qh / dtgw * 60
            .Columns(7).Visible = True

            '8
            .Columns(8).Name = "HebDate"
            .Columns(8).HeaderText = "HebDate"
            ' Hidden; bound to abaid and used as the sort key when the Hebrew-date header is
            ' double-clicked.
            .Columns(8).DataPropertyName = "abaid"
            .Columns(8).Visible = False

            '9
            .Columns(9).Name = "Ve"
            .Columns(9).HeaderText = "Ve"
            ' Hidden var1. The row click checks it for "0" to choose the Hebrew joining letter for
            ' the family name instead of " and ".
            .Columns(9).DataPropertyName = "var1"
            .Columns(9).Visible = False

            '10
            .Columns(10).Name = "Childs"
            If aLang = "Heb" Then .Columns(10).HeaderText = "ילדים"
            If aLang = "Eng" Then .Columns(10).HeaderText = "Child"
            .Columns(10).DataPropertyName = "Childs"
            .Columns(10).Width = .Columns(10).MinimumWidth
            .Columns(10).Visible = False

            '11
            .Columns(11).Name = "weddate"
            If aLang = "Eng" Then .Columns(11).HeaderText = "weddate"
            ' Raw WedDate. shortFamilyDtg formats column 5 from it, and a double-click on the
            ' wedding header sorts by it.
            .Columns(11).DataPropertyName = "WedDate"
            .Columns(11).Visible = False

            '12
            .Columns(12).Name = "var4"
            If aLang = "Heb" Then .Columns(12).HeaderText = "תאריך"
            If aLang = "Eng" Then .Columns(12).HeaderText = "Date"
            ' var4 code that shortFamilyDtg reads to decide how much of the wedding date to show.
            .Columns(12).DataPropertyName = "var4"
            .Columns(12).Width = .Columns(12).MinimumWidth
            .Columns(12).Visible = False

            ' Bound last, after all columns exist, so each bound column picks up its field.
            .DataSource = ds.Tables("familys")
        End With

        ' A freshly built list starts ascending for BtnReset's id sort.
        SortDirection = System.ComponentModel.ListSortDirection.Ascending

    End Sub

    ''' <summary>
    ''' Same as the family load, but reads tbl_user into the ds table "users".
    ''' </summary>
    Private Sub ShowUsersListSql()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        sql = "SELECT * FROM tbl_user"
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "users")
        If con.State = ConnectionState.Open Then con.Close()

    End Sub


    ''' <summary>
    ''' Same 13-column layout rules as ShowFamilyList, and cells are read by index. Column 4 is
    ''' unbound and filled by shortUsersDtg from hidden column 9. Column 7 shows userdateX and is
    ''' rewritten from hidden column 10 using the code in column 12. Column 11 holds the sort key
    ''' for the Hebrew birth date.
    ''' </summary>
    Private Sub ShowUsersList()

        Call ShowUsersListSql()

        Dim n, dtgw As Integer
        Dim qh As Integer = Me.Width
        dtgw = 850

        With dtg
            .AutoGenerateColumns = False
            .ColumnCount = 13

            '0
            n = 0
            .Columns(n).Name = "UserId"
            .Columns(n).HeaderText = "User Id"
            .Columns(n).DataPropertyName = "userid"
            .Columns(n).Visible = False

            '1
            n = 1
            .Columns(n).Name = "PrivateName"
            If aLang = "Heb" Then .Columns(n).HeaderText = "שם פרטי"
            If aLang = "Eng" Then .Columns(n).HeaderText = "First N"
            .Columns(n).DataPropertyName = "UserBName"
            .Columns(n).Width = qh / dtgw * 80
            .Columns(n).Visible = True

            '2
            n = 2
            .Columns(n).Name = "FamilyName"
            If aLang = "Heb" Then .Columns(n).HeaderText = "שם משפחה"
            If aLang = "Eng" Then .Columns(n).HeaderText = "Family N"
            .Columns(n).DataPropertyName = "userBFam"
            .Columns(n).Width = qh / dtgw * 120
            .Columns(n).Visible = True

            '3
            n = 3
            .Columns(n).Name = "YouthName"
            If aLang = "Heb" Then .Columns(n).HeaderText = "שם נעורים"
            If aLang = "Eng" Then .Columns(n).HeaderText = "Youth N"
            .Columns(n).DataPropertyName = "userOFam"
            .Columns(n).Width = qh / dtgw * 100
            .Columns(n).Visible = True

            '4
            n = 4
            .Columns(n).Name = "Gender"
            If aLang = "Heb" Then .Columns(n).HeaderText = "מין"
            If aLang = "Eng" Then .Columns(n).HeaderText = "Gender"
            ' Unbound, so it holds only what shortUsersDtg writes; the header-click handlers rerun
            ' that routine after each sort.
            .Columns(n).DataPropertyName = Nothing
            .Columns(n).Width = qh / dtgw * 40
            .Columns(n).Visible = True

            '5
            n = 5
            .Columns(n).Name = "MotherName"
            If aLang = "Heb" Then .Columns(n).HeaderText = "שם האם"
            If aLang = "Eng" Then .Columns(n).HeaderText = "Mother"
            .Columns(n).DataPropertyName = "userima"
            .Columns(n).Width = qh / dtgw * 80
            .Columns(n).Visible = True

            '6
            n = 6
            .Columns(n).Name = "FatherName"
            If aLang = "Heb" Then .Columns(n).HeaderText = "שם האב"
            If aLang = "Eng" Then .Columns(n).HeaderText = "Father"
            .Columns(n).DataPropertyName = "useraba"
            .Columns(n).Width = qh / dtgw * 80
            .Columns(n).Visible = True

            '7
            n = 7
            .Columns(n).Name = "BirthDateX"
            If aLang = "Heb" Then .Columns(n).HeaderText = "ת. לידה"
            If aLang = "Eng" Then .Columns(n).HeaderText = "Birth D"
            .Columns(n).DataPropertyName = "userdateX"
            .Columns(n).Width = qh / dtgw * 100
            .Columns(n).Visible = True

            '8
            n = 8
            .Columns(n).Name = "HebBirthDate"
            If aLang = "Heb" Then .Columns(n).HeaderText = "ת. לידה עברי"
            If aLang = "Eng" Then .Columns(n).HeaderText = "HebBirthDate"
            .Columns(n).DataPropertyName = "userBurndateHeb"
            ' This 160 width is replaced at once by the ShowHebDates choice below.
            .Columns(n).Width = qh / dtgw * 160
            .Columns(n).Visible = True
            If ShowHebDates = "True" Then
                .Columns(n).Width = qh / dtgw * 130
                .Columns(n).Visible = True
            Else
                .Columns(n).Width = .Columns(n).MinimumWidth
                .Columns(n).Visible = False
            End If

            '9
            n = 9
            .Columns(n).Name = "Gender2"
            ' benbat: "1" is shown as male and "0" as female in column 4. It is also the sort key
            ' for the gender header.
            .Columns(n).DataPropertyName = "benbat"
            .Columns(n).Visible = False

            '10
            n = 10
            .Columns(n).Name = "BirthDate"
            ' Raw userDate. It is passed through DateCulture to format column 7 and is the sort
            ' key for the birth-date header.
            .Columns(n).DataPropertyName = "userDate"
            .Columns(n).Visible = False

            '11
            n = 11
            .Columns(n).Name = "str4"
            .Columns(n).DataPropertyName = "str4"
            .Columns(n).Visible = False

            '12
            n = 12
            .Columns(n).Name = "var3"
            .Columns(n).DataPropertyName = "var3"
            .Columns(n).Visible = False


            .DataSource = ds.Tables("users")
        End With

        SortDirection = System.ComponentModel.ListSortDirection.Ascending

    End Sub

    Private Sub dtgUsers_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub txtFind_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.GotFocus

    End Sub

    ''' <summary>
    ''' A click selects the whole box so that typing replaces the hint.
    ''' </summary>
    Private Sub txtFind_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFind.MouseClick
        txtFind.Focus()
        txtFind.SelectAll()

    End Sub

    ''' <summary>
    ''' Text shorter than 20 characters counts as a search; 20 or more puts the hint back. Every
    ''' hint is longer than 19 characters, so writing a hint lands in the Else branch and the query
    ''' that follows loads the whole table. For example, typing "Co" runs a filtered query for
    ''' "Co%".
    ''' </summary>
    Private Sub TxtFind_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged

        If Len(txtFind.Text) < 20 Then
            TxtFindSetDef = False
        Else
            TxtFindSetDef = True
            TxtFindTextDef()

        End If

        ' Dispatch goes on the grid mode, not the caller's mode, so link, delete and
        ' default-family modes all search the family table.
        If FormFocusFrmListSet = "ShowFamilyList" Or FormFocusFrmListSet = "ShowFamilyTree" Then
            FindInFamilyTable()
        End If


        If FormFocusFrmListSet = "ShowUsersList" Or FormFocusFrmListSet = "ShowUsersTree" Then
            FindInUsersTable()
        End If

    End Sub

    ''' <summary>
    ''' Puts the chosen field first in a space-joined expression and matches that against the typed
    ''' text plus "%". The prefix search therefore starts in that field and can run on into the next
    ''' ones. For example, keyed on userbname, typing "Ab Cd" finds rows whose first name is Ab and
    ''' whose family name begins with Cd.
    ''' </summary>
    Private Sub FindInUsersTable()

        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        Dim tbusers As String

        If userString = "userbname" Then tbusers = "userbname & ' ' & userbfam & ' ' & userima & ' ' & useraba & ' ' & userofam"
        If userString = "userbfam" Then tbusers = "userbfam & ' '  & userbname & ' ' & userima & ' ' & useraba & ' ' & userofam"
        If userString = "userima" Then tbusers = "userima & ' ' & useraba & ' ' & userbname & ' ' & userbfam & ' ' & userofam"
        If userString = "useraba" Then tbusers = "useraba & ' ' & userima & ' ' & userbname & ' ' & userbfam & ' ' & userofam"
        If userString = "userofam" Then tbusers = "userofam & ' ' & userbfam & ' ' & userbname & ' ' & userima & ' ' & useraba"
        If userString = "benbat" Then tbusers = "benbat & ' ' & userbname & ' ' & userbfam & ' ' & userima & ' ' & useraba & ' ' & userofam"
        If userString = "userdate" Then tbusers = "userdate & ' ' & userbname & ' ' & userbfam & ' ' & userima & ' ' & useraba & ' ' & userofam"
        If userString = "userburndateheb" Then tbusers = "userburndateheb & ' ' & userbname & ' ' & userbfam & ' ' & userima & ' ' & useraba & ' ' & userofam"

        If TxtFindSetDef = False Then
            sql = "SELECT * FROM tbl_user where " & tbusers & " like ?"
        Else
            sql = "SELECT * FROM tbl_user "
        End If

        da = New OleDb.OleDbDataAdapter(sql, con)
        ' OLE DB uses positional ? markers, so the name "@find" only labels the single parameter.
        If TxtFindSetDef = False Then da.SelectCommand.Parameters.AddWithValue("@find", txtFind.Text & "%")
        da.Fill(ds, "users")

        ' MaxRows is a shared field that other queries in this form overwrite.
        MaxRows = ds.Tables("users").Rows.Count()

        If con.State = ConnectionState.Open Then con.Close()

        ' The refill replaced every row, so the display columns are written again.
        Call shortUsersDtg()

        ' DoEvents lets the grid repaint between keystrokes.
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Walks every grid row and writes two display cells: column 7 from raw date column 10 and the
    ''' code in column 12, and column 4 from gender column 9. DateCulture takes its input and
    ''' returns its result through the shared DateCultureStr and DateCultureStrDateStr, so they are
    ''' set before the call and read after it.
    ''' </summary>
    Private Sub shortUsersDtg()

        Dim ChangeDate As String
        Dim I As Integer = 0

        For I = I To dtg.Rows.Count - 1 Step 1

            With dtg

                DateCultureStr = .Rows(I).Cells(10).Value
                DateCulture()
                ' Example with ChangeDate 15/03/1950. A code starting with 4 or 1 gives 00/00/1950
                ' from characters 7 to 10, 6 or 2 gives 00/03/1950 from characters 4 to 10, and 8
                ' or 9 keeps 15/03/1950. Any other code leaves column 7 as bound. Only the code's
                ' first character is compared.
                ChangeDate = DateCultureStrDateStr

                ' The value 11/11/1111 blanks the shown birth date and skips the code rules; the
                ' gender cell is still written.
                If ChangeDate = "11/11/1111" Then .Rows(I).Cells(7).Value = "" : GoTo Next1

                'If Mid(variant col 4,1,1) = 4 or 1 Then format dd-mm to 00-00-yyyy
                If Mid(.Rows(I).Cells(12).Value, 1, 1) = "4" Or Mid(.Rows(I).Cells(12).Value, 1, 1) = "1" Then _
                .Rows(I).Cells(7).Value = "00/00/" & Mid(ChangeDate, 7, 4)

                'If Mid(variant col 4,1,1) = 6 or 2 Then format dd-mm-yyyy to 00-mm-yyyy
                If Mid(.Rows(I).Cells(12).Value, 1, 1) = "6" Or Mid(.Rows(I).Cells(12).Value, 1, 1) = "2" Then _
                .Rows(I).Cells(7).Value = "00/" & Mid(ChangeDate, 4, 7)

                'If Mid(variant col 4,1,1) = 8 or 9 Then format dd-mm-yyyy
                If Mid(.Rows(I).Cells(12).Value, 1, 1) = "8" Or Mid(.Rows(I).Cells(12).Value, 1, 1) = "9" Then _
                .Rows(I).Cells(7).Value = Mid(ChangeDate, 1, 10)

Next1:

                ' Cleared first, so a benbat value other than "1" or "0" leaves the gender blank.
                .Rows(I).Cells(4).Value = ""

                'If Mid(benbat var, 1, 1) = 1 Then Ben
                If .Rows(I).Cells(9).Value = "1" Then
                    If aLang = "Heb" Then .Rows(I).Cells(4).Value = "בן"
                    If aLang = "Eng" Then .Rows(I).Cells(4).Value = "M"
                End If

                'If Mid(benbat var, 1, 1) = 0 Then Bat
                If .Rows(I).Cells(9).Value = "0" Then
                    If aLang = "Heb" Then .Rows(I).Cells(4).Value = "בת"
                    If aLang = "Eng" Then .Rows(I).Cells(4).Value = "F"
                End If

            End With

        Next I

        Application.DoEvents()

    End Sub


    ''' <summary>
    ''' Same prefix search on tbl_fam, with the chosen field leading the space-joined expression.
    ''' For example, keyed on fathername, typing "Ab" lists families whose father name starts with
    ''' Ab, and typing past that name continues into the family name.
    ''' </summary>
    Private Sub FindInFamilyTable()

        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()

        Dim tbfam As String

        ' tbfam is set only for these seven userString values. The typed text reaches the query only
        ' through the parameter.
        If userString = "familyname" Then tbfam = "familyname & ' ' & fathername & ' ' & mothername & ' ' & familyoldname"
        If userString = "fathername" Then tbfam = "fathername & ' ' & familyname & ' ' & mothername & ' ' & familyoldname"
        If userString = "mothername" Then tbfam = "mothername & ' ' & familyname & ' ' & fathername & ' ' & familyoldname"
        If userString = "familyoldname" Then tbfam = "familyoldname & ' ' & familyname & ' ' & fathername & ' ' & mothername"
        If userString = "weddate" Then tbfam = "weddate & ' ' &  familyname & ' ' & fathername & ' ' & mothername & ' ' & familyoldname"
        If userString = "str2" Then tbfam = "str2 & ' ' &  familyname & ' ' & fathername & ' ' & mothername & ' ' & familyoldname"
        If userString = "childnum" Then tbfam = "childnum & ' ' &  familyname & ' ' & fathername & ' ' & mothername & ' ' & familyoldname"

        If TxtFindSetDef = False Then
            sql = "SELECT * FROM tbl_fam where " & tbfam & " like ?"
        Else
            sql = "SELECT * FROM tbl_fam"
        End If

        da = New OleDb.OleDbDataAdapter(sql, con)
        If TxtFindSetDef = False Then da.SelectCommand.Parameters.AddWithValue("@find", txtFind.Text & "%")
        da.Fill(ds, "familys")

        MaxRows = ds.Tables("familys").Rows.Count()

        If con.State = ConnectionState.Open Then con.Close()

        ' Rewrites the wedding-date and child-count display after the refill.
        Call shortFamilyDtg()

    End Sub


    ''' <summary>
    ''' Unlike the user version, this compares the whole var4 value in column 12, not its first
    ''' character, so a code such as "41" matches none of the rules. Example: raw date 20/06/1980
    ''' with code "4" shows 00/00/1980, with "6" shows 00/06/1980, and with "8" shows 20/06/1980.
    ''' </summary>
    Private Sub shortFamilyDtg()

        Dim I As Integer = 0

        For I = I To dtg.Rows.Count - 1 Step 1

            With dtg

                ' The value 11/11/1111 in the raw date blanks the shown date and skips to the
                ' child-count rule.
                If .Rows(I).Cells(11).Value = "11/11/1111" Then .Rows(I).Cells(5).Value = "" : GoTo Next1

                'If Mid(variant col 4,1,1) = 4 or 1 Then format dd-mm to 00-00-yyyy
                If .Rows(I).Cells(12).Value = "4" Or .Rows(I).Cells(12).Value = "1" Then _
                .Rows(I).Cells(5).Value = "00/00/" & Mid(.Rows(I).Cells(11).Value, 7, 4)

                'If Mid(variant col 4,1,1) = 6 or 2 Then format dd-mm-yyyy to 00-mm-yyyy
                If .Rows(I).Cells(12).Value = "6" Or .Rows(I).Cells(12).Value = "2" Then _
                .Rows(I).Cells(5).Value = "00/" & Mid(.Rows(I).Cells(11).Value, 4, 7)

                'If Mid(variant col 4,1,1) = 8 or 9 Then format dd-mm-yyyy
                If .Rows(I).Cells(12).Value = "8" Or .Rows(I).Cells(12).Value = "9" Then _
                .Rows(I).Cells(5).Value = Mid(.Rows(I).Cells(11).Value, 1, 10)

Next1:

                ' A child count of 0 is shown as empty.
                If .Rows(I).Cells(6).Value = "0" Then .Rows(I).Cells(6).Value = ""

            End With

        Next I

        Application.DoEvents()

    End Sub


    Private Sub BtnShowFamilyList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        CloseList()

    End Sub

    ''' <summary>
    ''' Undoes what Load set up: FormFocusList goes back to "None", and frmTop's timed actions,
    ''' stopped in Load, run again. Code after this call still runs in the caller, as the row-click
    ''' path does when it calls frmTop.btnShowEdit.
    ''' </summary>
    Private Sub CloseList()

        FormFocusList = "None"

        frmTop.TmrActionEnable()

        Me.Close()
        Me.Dispose()

        frmTop.BringToFront()

    End Sub

    Private Sub dtg_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Shows the loader form modally, using the same right-to-left rule as the list's own
    ''' placement.
    ''' </summary>
    Private Sub frmLoaderShow()

        Dim X As loader = loader

        If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
            X.RightToLeft = Windows.Forms.RightToLeft.Yes
        Else
            X.RightToLeft = Windows.Forms.RightToLeft.No
        End If

        X.ShowDialog()

    End Sub

    Private Sub dtg_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub dtg_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)

    End Sub

    Private Sub dtg_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)

    End Sub

    Private Sub dtg_Click(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub


    ''' <summary>
    ''' Sets every column white, then, for the current mode and userString, writes the hint into
    ''' txtFind and the caption into lblFind and greys the searched column. Writing txtFind.Text
    ''' raises TextChanged at once, and because every hint is at least 20 characters that handler
    ''' runs the unfiltered query. A userString with no match here leaves the previous hint in
    ''' place.
    ''' </summary>
    Private Sub TxtFindTextDef()

        For n As Integer = 0 To dtg.Columns.Count - 1

            dtg.Columns(n).DefaultCellStyle.BackColor = Color.White

        Next

        ' Each family field greys the column that the double-click handler maps to it: familyname
        ' 1, fathername 2, mothername 3, familyoldname 4, weddate 5, str2 6, childnum 7.
        If FormFocusFrmListSet = "ShowFamilyList" Or FormFocusFrmListSet = "ShowFamilyTree" Then

            If userString = "familyname" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן את שם המשפחה"
                    lblFind.Text = "חיפוש לפי שם משפחה"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Family Name Here"
                    lblFind.Text = "Search By Family Name"
                End If

                dtg.Columns(1).DefaultCellStyle.BackColor = Color.LightGray

            End If

            If userString = "fathername" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן את שם האב"
                    lblFind.Text = "חיפוש לפי שם האב"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Father Name Here"
                    lblFind.Text = "Search by Father Name"
                End If

                dtg.Columns(2).DefaultCellStyle.BackColor = Color.LightGray

            End If

            If userString = "mothername" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן את שם האם"
                    lblFind.Text = "חיפוש לפי שם האם"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Mother Name Here"
                    lblFind.Text = "Search by Mother Name"
                End If
                dtg.Columns(3).DefaultCellStyle.BackColor = Color.LightGray

            End If

            If userString = "familyoldname" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן את שם הנעורים"
                    lblFind.Text = "חיפוש לפי שם הנעורים"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Youth Name Here"
                    lblFind.Text = "Search by Mother Youth Name"
                End If
                dtg.Columns(4).DefaultCellStyle.BackColor = Color.LightGray


            End If

            If userString = "weddate" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן את תאריך הנישואים הלועזי"
                    lblFind.Text = "חיפוש לפי תאריך הנישואים הלועזי"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Parents Wedding Date Here"
                    lblFind.Text = "Search by Parents Wedding Date"
                End If
                dtg.Columns(5).DefaultCellStyle.BackColor = Color.LightGray

            End If

            If userString = "str2" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן את תאריך הנישואים העברי"
                    lblFind.Text = "חיפוש לפי תאריך הנישואים העברי"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Parents Hebrew Wedding Date Here"
                    lblFind.Text = "Search by Parents Hebrew Wedding Date"
                End If
                dtg.Columns(6).DefaultCellStyle.BackColor = Color.LightGray

            End If

            If userString = "childnum" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן את מספר הילדים"
                    lblFind.Text = "חיפוש לפי מספר הילדים"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Children Number Here"
                    lblFind.Text = "Search by Children Number"
                End If
                dtg.Columns(7).DefaultCellStyle.BackColor = Color.LightGray

            End If

        End If


        ' User fields use the same mapping as the double-click handler, from userbname on column 1
        ' through userburndateheb on column 8.
        If FormFocusFrmListSet = "ShowUsersList" Or FormFocusFrmListSet = "ShowUsersTree" Then

            If userString = "userbname" Then

                If aLang = "Heb" Then

                    txtFind.Text = "התחל לרשום כאן את השם הפרטי"
                    lblFind.Text = "חיפוש לפי שם פרטי"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing First Name Here"
                    lblFind.Text = "Search By First Name"
                End If
                dtg.Columns(1).DefaultCellStyle.BackColor = Color.LightGray

            End If

            If userString = "userbfam" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן את שם המשפחה"
                    lblFind.Text = "חיפוש לפי שם משפחה"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Family Name Here"
                    lblFind.Text = "Search by Family Name"
                End If
                dtg.Columns(2).DefaultCellStyle.BackColor = Color.LightGray

            End If

            If userString = "userofam" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן את שם הנעורים"
                    lblFind.Text = "חיפוש לפי שם נעורים"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Youth Family Name Here"
                    lblFind.Text = "Search by Youth Family Name"
                End If
                dtg.Columns(3).DefaultCellStyle.BackColor = Color.LightGray

            End If

            If userString = "benbat" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן את המגדר"
                    lblFind.Text = "חיפוש לפי מגדר"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Gender Here"
                    lblFind.Text = "Search by Gender"
                End If
                dtg.Columns(4).DefaultCellStyle.BackColor = Color.LightGray

            End If

            If userString = "userima" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן את שם האם"
                    lblFind.Text = "חיפוש לפי שם האם"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Mother Name Here"
                    lblFind.Text = "Serach by Mother Name"
                End If
                dtg.Columns(5).DefaultCellStyle.BackColor = Color.LightGray

            End If

            If userString = "useraba" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן את שם האב"
                    lblFind.Text = "חיפוש לפי שם האב"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Father Name Here"
                    lblFind.Text = "Search by Father Name"
                End If
                dtg.Columns(6).DefaultCellStyle.BackColor = Color.LightGray

            End If

            If userString = "userdate" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן תאריך לידה לועזי"
                    lblFind.Text = "חיפוש לפי תאריך לידה לועזי"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Gregorien Birth Date"
                    lblFind.Text = "Search by Gregorien Birth Date"
                End If
                dtg.Columns(7).DefaultCellStyle.BackColor = Color.LightGray


            End If

            If userString = "userburndateheb" Then

                If aLang = "Heb" Then
                    txtFind.Text = "התחל לרשום כאן תאריך לידה עברי"
                    lblFind.Text = "חיפוש לפי שם תאריך לידה עברי"
                ElseIf aLang = "Eng" Then
                    txtFind.Text = "Start Writing Hebrew Birth Date"
                    lblFind.Text = "Search by Hebrew Birth Date"
                End If

                dtg.Columns(8).DefaultCellStyle.BackColor = Color.LightGray

            End If



        End If

        ' Set last so that, whatever TextChanged did while the hint was written, the box ends up
        ' marked as holding a hint.
        TxtFindSetDef = True
        ' Selected so the next keystroke replaces the hint.
        txtFind.SelectAll()
        txtFind.Focus()

    End Sub


    Private Sub dtg_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)

        txtFind.SelectAll()
        txtFind.Focus()


    End Sub

    Private Sub dtg_ColumnHeadersBorderStyleChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dtg_ColumnHeadersDefaultCellStyleChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dtg_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dtg_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)


    End Sub

    Private Sub dtg_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)

    End Sub

    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)


    End Sub

    Private Sub ListView1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)


    End Sub

    Private Sub ListView1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs)

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dtg_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Releases a COM reference and forces a garbage collection; any exception from the release is
    ''' swallowed.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    Private Sub RbtYear_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub BtnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub BtnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnInfo_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnInfo_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub BtnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Frmlist_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

    End Sub

    Private Sub Frmlist_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move

    End Sub

    ''' <summary>
    ''' Recolours only after a colour scheme has been chosen, that is, when ColorSelectInt is
    ''' nonzero. It runs on every paint, so the colours follow a change of scheme.
    ''' </summary>
    Private Sub Frmlist_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        If ColorSelectInt = 0 Then Exit Sub

        setColor()

    End Sub

    ''' <summary>
    ''' Color.FromArgb with one Integer reads it as a packed ARGB value. Panels take the High value,
    ''' TlpUp takes the Low value, and the buttons take the base value.
    ''' </summary>
    Private Sub setColor()

        TlpTop.BackColor = Color.FromArgb(ColorSelectIntHigh)
        BtnCancelDelFam.BackColor = Color.FromArgb(ColorSelectInt)
        BtnFamilyApproveDel.BackColor = Color.FromArgb(ColorSelectInt)
        BtnExcel.BackColor = Color.FromArgb(ColorSelectInt)
        BtnReset.BackColor = Color.FromArgb(ColorSelectInt)
        BtnHelp.BackColor = Color.FromArgb(ColorSelectInt)
        BtnHome.BackColor = Color.FromArgb(ColorSelectInt)
        BtnClose.BackColor = Color.FromArgb(ColorSelectInt)
        BtnHome.BackColor = Color.FromArgb(ColorSelectInt)
        PnlHelp.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpDelFamilyApprove.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpExcelExportWait.BackColor = Color.FromArgb(ColorSelectIntHigh)
        TlpUp.BackColor = Color.FromArgb(ColorSelectIntLow)

    End Sub

    Private Sub Frmlist_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub TableLayoutPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TlpTop.MouseMove
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub TableLayoutPanel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpTop.Paint

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExplain.Click

    End Sub

    ''' <summary>
    ''' Acts on a clicked data row. The modes are checked in this order: default family, delete,
    ''' tree, user list, family list, link. The first three exit inside their own branch, and the
    ''' list and link modes end in the If/Else at the bottom.
    ''' </summary>
    Private Sub dtg_CellClick1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellClick

        If e.RowIndex < 0 Then Exit Sub 'Because row header was clicked

        ' With the box unchecked a click does nothing in any mode, including delete, link and tree
        ' selection.
        If CheckBox1.Checked = False Then Exit Sub

        Dim sHusband, sWife, sAnd, Mh, Mh1, Mh2 As String
        Dim FullFamilyName As String = ""

        ' The display name is built from the father (column 2), mother (column 3) and family name
        ' (column 1). With var1 other than "0", a row Fa / Mo / Fam gives "Fa and Mo Fam". With
        ' "0", the Hebrew joining letter is put before the mother's name instead.
        If FormFocusList = "ShowFamilyList" Or FormFocusList = "ShowFamilyListChooseExistFam" Or FormFocusList = "DeleteFamily" Or FormFocusList = "DefFamilyList" Then

            Mh = dtg.Rows(e.RowIndex).Cells(1).Value
            Mh1 = dtg.Rows(e.RowIndex).Cells(2).Value
            Mh2 = dtg.Rows(e.RowIndex).Cells(3).Value

            If dtg.Rows(e.RowIndex).Cells(9).Value = "0" Then
                sAnd = " ו"
            Else
                sAnd = " and "
            End If


            FullFamilyName = Mh1 & sAnd & Mh2 & " " & Mh

        End If

        ' Default-family mode stores the clicked id and name in the shared StartFam fields,
        ' updates the labels on frmSettings, and closes without loading the family.
        If FormFocusList = "DefFamilyList" Then
            StartFamId = dtg.Rows(e.RowIndex).Cells(0).Value
            StartFamName = FullFamilyName
            frmSettings.LblStartFamName.Text = StartFamName
            If aLang = "Heb" Then
                frmSettings.LblChooseStartupFam.Text = "שנה משפחה שתוצג ראשונה בכל הפעלה"
                frmSettings.BtnChooseStartupFam.Text = "החלף"
            End If

            If aLang = "Eng" Then
                frmSettings.LblChooseStartupFam.Text = "Change Family at StartUp"
                frmSettings.BtnChooseStartupFam.Text = "Change"
            End If

            CloseList()
            Exit Sub

        End If

        ' Delete mode checks links before asking the user. GetFamilyUsersNumber must run first
        ' because it sets the child count the loops use, and CheckFamilyUsersId then fills the
        ' slot arrays. Both clear ds, so the grid behind is emptied, and the confirmation panel
        ' takes its place.
        If FormFocusList = "DeleteFamily" Then

            c_StrFamId = dtg.Rows(e.RowIndex).Cells(0).Value
            GetFamilyUsersNumber()
            CheckFamilyUsersId()
            Dim c_pp As Integer

            ' Any child slot from 1 to N that has a linked family stops the delete.
            For c_pp = 1 To GetFamilyUsersNum

                If c_StrUsersLoadFamId(c_pp) <> 0 Then
                    If con.State = ConnectionState.Open Then con.Close()

                    ' The message goes into the shared GolbalStrMessage fields; this form closes
                    ' without displaying it.
                    GolbalStrMessageSet = True

                    If aLang = "Heb" Then GolbalStrMessage = "המשפחה מקושרת למשפחה אחרת. יש תחילה להסיר את הקישור בין המשפחות"
                    If aLang = "Eng" Then GolbalStrMessage = "The Family Linked to another family. Remove the link and then try again"

                    CloseList()
                    Exit Sub

                End If
            Next

            ' The two parent slots, 21 and 22, are checked the same way.
            For c_pp = 21 To 22

                If c_StrUsersLoadFamId(c_pp) <> 0 Then
                    If con.State = ConnectionState.Open Then con.Close()

                    GolbalStrMessageSet = True

                    If aLang = "Heb" Then GolbalStrMessage = "המשפחה מקושרת למשפחה אחרת. יש תחילה להסיר את הקישור בין המשפחות"
                    If aLang = "Eng" Then GolbalStrMessage = "The Family Linked to another family. Remove the link and then try again"

                    CloseList()
                    Exit Sub

                End If
            Next

            ' No link was found, so the name goes onto the confirmation panel, which fills the
            ' form. BtnFamilyApproveDel or BtnCancelDelFam finishes the action.
            LblDelFamilyName.Text = FullFamilyName
            TlpDelFamilyApprove.Visible = True
            TlpDelFamilyApprove.Dock = DockStyle.Fill
            TlpTop.Visible = False
            Exit Sub

        End If

        ' Tree modes copy the clicked row into the shared pp_ fields and then open frmTree
        ' modally. ShowDialog blocks until that form closes, and only then is it disposed and the
        ' list closed.
        If FormFocusFrmListSet = "ShowUsersTree" Or FormFocusFrmListSet = "ShowFamilyTree" Then


            If FormFocusFrmListSet = "ShowUsersTree" Then

                pp_StrUserId = dtg.Rows(e.RowIndex).Cells(0).Value
                pp_strUserName = dtg.Rows(e.RowIndex).Cells(1).Value
                pp_StrFamName = dtg.Rows(e.RowIndex).Cells(2).Value
                ' In the user grid, column 9 holds benbat.
                pp_StrUserMin = dtg.Rows(e.RowIndex).Cells(9).Value

            End If


            If FormFocusFrmListSet = "ShowFamilyTree" Then

                pp_StrFamId = dtg.Rows(e.RowIndex).Cells(0).Value
                pp_StrFamilyName = dtg.Rows(e.RowIndex).Cells(1).Value
                pp_strAbaName = dtg.Rows(e.RowIndex).Cells(2).Value
                pp_strImbaName = dtg.Rows(e.RowIndex).Cells(3).Value

                Dim ppsH As String

                ' Same joining rule as the family-name build above; the result is stored in
                ' pp_StrFullFamilyName.
                If dtg.Rows(e.RowIndex).Cells(9).Value = "0" Then
                    ppsH = " ו"
                Else
                    ppsH = " and "
                End If

                pp_StrFullFamilyName = pp_strAbaName & ppsH & pp_strImbaName & " " & pp_StrFamilyName

            End If

            With frmTree

                If aLang = "Heb" Then .Text = "הגדרות לבניית עץ משפחה"
                If aLang = "Eng" Then .Text = "Built Your Family Tree Settings"

                .ShowDialog()
                .Dispose()
            End With

            CloseList()

            Exit Sub

        End If

        ' User list: the clicked user's id goes to m_StrUserId. GetFamIdofUser and loadFamilyInfo
        ' then fill the shared m_ family fields, which supply the loader caption and loadedFamId.
        ' The list closes in the Else branch further down.
        If FormFocusFrmListSet = "ShowUsersList" Then

            Dim StrUserId As Integer = dtg.Rows(e.RowIndex).Cells(0).Value

            sHusband = dtg.Rows(e.RowIndex).Cells(1).Value
            sWife = dtg.Rows(e.RowIndex).Cells(4).Value

            m_StrUserId = StrUserId
            GetFamIdofUser()
            loadFamilyInfo()

            ShowLoaderString = m_StrAbaName & m_strLang & m_StrImaName & " " & m_StrFamName

            LoadOrRefresh = "Load"

            loadedFamId = m_StrFamId

            ' In the Full or Big layout, frmTop prepares its full view before loading.
            If SetSize = "Full" Or SetSize = "Big" Then frmTop.LoadFamilyInFull()

            frmTop.loadFamily()

        End If

        ' Link mode also runs as ShowFamilyList, so this empty first branch keeps it from loading
        ' the clicked family.
        If FormFocusList = "ShowFamilyListChooseExistFam" Then
        ElseIf FormFocusFrmListSet = "ShowFamilyList" Then

            ' Family list: loads the clicked family into frmTop, with the name built above as the
            ' loader caption.
            Dim StrFamId As Integer = dtg.Rows(e.RowIndex).Cells(0).Value

            ShowLoaderString = FullFamilyName

            LoadOrRefresh = "Load"

            loadedFamId = StrFamId

            If SetSize = "Full" Or SetSize = "Big" Then frmTop.LoadFamilyInFull()

            frmTop.loadFamily()

        End If

        ' Link mode checks the clicked family against the loaded one before asking frmFamily to
        ' choose a child. Each refusal writes a message into lblExplain, starts the flashing timer
        ' and leaves the list open.
        If FormFocusList = "ShowFamilyListChooseExistFam" Then

            Dim StrFamId As Integer = dtg.Rows(e.RowIndex).Cells(0).Value

            ' Same family: refuse and jump to Rt2, which only closes the connection. ds has not
            ' been touched yet, so the grid keeps its rows.
            If StrFamId = loadedFamId Then
                If aLang = "Heb" Then lblExplain.Text = "לא ניתן לבחור במשפחה עצמה"
                If aLang = "Eng" Then lblExplain.Text = "You can't Choose the same Family"

                snia = 0
                Timer1.Enabled = True
                GoTo Rt2

            End If

            ' From here on, ds.Clear empties the bound "familys" table, which is why the Rt0
            ' refusal path reloads it.
            If con.State = ConnectionState.Closed Then con.Open()
            ds.Clear()
            sql = "SELECT * FROM tbl_child_fam where famid = " & StrFamId
            da = New OleDb.OleDbDataAdapter(sql, con)
            da.Fill(ds, "childfamily")
            MaxRows = ds.Tables("childfamily").Rows.Count()

            ' FamUserNumEdit above 20 and below 22 means exactly 21. Two rows or fewer count as no
            ' children, which matches MaxRows - 2 as the child count below, where 2 rows give 0
            ' children.
            If MaxRows <= 2 And (FamUserNumEdit > 20 And FamUserNumEdit < 22) Then
                If aLang = "Heb" Then lblExplain.Text = "אין ילדים במשפחה שציינת. ציין קודם את מספר הילדים ואז קשר בין המשפחות"
                If aLang = "Eng" Then lblExplain.Text = "No Kids in the Selected Family. Set the Child Number and then Link the Families"

                snia = 0
                Timer1.Enabled = True
                GoTo Rt0

            End If

            Dim row As DataRow = ds.Tables("childfamily").Rows(0)


            ' When a child slot is being edited (below 21) and FamUserMinEdit is 1, refuse if the
            ' clicked family's slot 21 or 22 already has a nonzero linked family id in column 4.
            If FamUserNumEdit < 21 Then
                Dim cc_pp As Integer

                For cc_pp = 0 To MaxRows - 1

                    If FamUserMinEdit = 1 Then

                        If ds.Tables("childfamily").Rows(cc_pp).Item(3).ToString = 21 And Not ds.Tables("childfamily").Rows(cc_pp).Item(4).ToString = 0 Then

                            If aLang = "Heb" Then lblExplain.Text = "האבא במשפחה שבחרת כבר מקושר למשפחה"
                            If aLang = "Eng" Then lblExplain.Text = "The Father in the Family you select is already linked"

                            snia = 0
                            Timer1.Enabled = True
                            GoTo Rt0

                        End If

                        If ds.Tables("childfamily").Rows(cc_pp).Item(3).ToString = 22 And Not ds.Tables("childfamily").Rows(cc_pp).Item(4).ToString = 0 Then
                            If aLang = "Heb" Then lblExplain.Text = "האמא במשפחה שבחרת כבר מקושר למשפחה"
                            If aLang = "Eng" Then lblExplain.Text = "The Mother in the Family you select is already linked"

                            snia = 0
                            Timer1.Enabled = True
                            GoTo Rt0

                        End If

                    End If

                Next
            End If


            ' Reads the loaded family's rows; any row whose linked id in column 4 equals the
            ' clicked family means the two families are already linked.
            MaxRows = 0
            ds.Clear()
            sql = "SELECT * FROM tbl_child_fam where famid = " & loadedFamId
            da = New OleDb.OleDbDataAdapter(sql, con)
            da.Fill(ds, "childfamily")
            MaxRows = ds.Tables("childfamily").Rows.Count()

            Dim lp As Integer

            For lp = 0 To MaxRows - 1

                If ds.Tables("childfamily").Rows(lp).Item(4).ToString = StrFamId Then

                    If aLang = "Heb" Then lblExplain.Text = "יש כבר קשר בין המשפחות"
                    If aLang = "Eng" Then lblExplain.Text = "Families are Already Linked"

                    snia = 0
                    Timer1.Enabled = True
                    GoTo Rt0

                End If


            Next

            ' Reopens and rereads the clicked family, so the final row count is its own and not
            ' the loaded family's.
            If con.State = ConnectionState.Open Then con.Close()

            If con.State = ConnectionState.Closed Then con.Open()
            ds.Clear()
            sql = "SELECT * FROM tbl_child_fam where famid = " & StrFamId
            da = New OleDb.OleDbDataAdapter(sql, con)
            da.Fill(ds, "childfamily")
            MaxRows = ds.Tables("childfamily").Rows.Count()

            ' Shared link state for frmFamily: S_StrFamId is the target family, FormFocusFamily is
            ' "LinkFamily", and m_StrChildNum is the row count minus two, so 5 rows give 3
            ' children.
            S_StrFamId = StrFamId
            FormFocusFamily = "LinkFamily"

            m_StrChildNum = MaxRows - 2


            frmFamily.ChooseChild()

            CloseList()
            Exit Sub


' Refusals after a query land here. The connection is closed and the whole family table reloaded,
' because ds.Clear emptied the table the grid is bound to.
Rt0:
            If con.State = ConnectionState.Open Then con.Close()

            ShowFamilyListSql()


        Else

            ' Reached by ShowUsersList and ShowFamilyList after loading a family; every other mode
            ' has already exited. The list closes first, DoEvents lets it disappear, and then
            ' frmTop.btnShowEdit runs.
            If con.State = ConnectionState.Open Then con.Close()

            CloseList()
            Application.DoEvents()
            frmTop.btnShowEdit()
            Exit Sub

        End If

Rt2:

        If con.State = ConnectionState.Open Then con.Close()

    End Sub
    ''' <summary>
    ''' Reads column 6 of the family's tbl_fam row as the child count. It expects the id to exist,
    ''' since Rows(0) throws when no row matches. Fill opens and closes a closed connection by
    ''' itself, so con does not need to be open here.
    ''' </summary>
    Private Sub GetFamilyUsersNumber()

        ds.Clear()
        sql = "SELECT * FROM tbl_fam where famid = " & c_StrFamId
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "familys")

        Me.GetFamilyUsersNum = ds.Tables("familys").Rows(0).Item(6).ToString

        If con.State = ConnectionState.Open Then con.Close()


    End Sub

    ''' <summary>
    ''' Maps each tbl_child_fam row of c_StrFamId to its slot: column 3 is the slot index, column 2
    ''' the user id and column 4 the linked family id. For example, a row with slot 3, user 57 and
    ''' link 0 sets c_StrUsersId(3) = 57 and c_StrUsersLoadFamId(3) = 0. User-id slots 21 to 24 are
    ''' zeroed first, so a parent slot without a row reads 0.
    ''' </summary>
    Public Sub CheckFamilyUsersId()

        c_StrUsersId(21) = 0
        c_StrUsersId(22) = 0
        c_StrUsersId(23) = 0
        c_StrUsersId(24) = 0

        ' Closed and reopened so the query starts on a fresh open connection, whatever state the
        ' caller left it in.
        If con.State = ConnectionState.Open Then con.Close()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()

        sql = "SELECT * FROM tbl_child_fam where famid = " & c_StrFamId
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        MaxRows = ds.Tables("childfamily").Rows.Count()

        Dim pp As Integer

        For pp = 0 To MaxRows - 1
            c_StrUsersId(ds.Tables("childfamily").Rows(pp).Item(3).ToString) = ds.Tables("childfamily").Rows(pp).Item(2).ToString
            c_StrUsersLoadFamId(ds.Tables("childfamily").Rows(pp).Item(3).ToString) = ds.Tables("childfamily").Rows(pp).Item(4).ToString

        Next

        If con.State = ConnectionState.Open Then con.Close()

    End Sub
    ''' <summary>
    ''' Deletion order: family users, then each slot's user and pictures, then history and video,
    ''' then the family row. The clicked family comes from the c_ fields filled during the click,
    ''' through m_StrFamId, which the delete routines read.
    ''' </summary>
    Private Sub DelFamilyApprove()

        ' m_StrFamId is shared between the delete routines and the family loaded in frmTop, which
        ' is why it is restored at the end.
        m_StrFamId = c_StrFamId
        DeleteFamilyUsers()

        Dim h As Integer

        ' Deletes each child slot's user and pictures, then those of parent slots 21 and 22; slots
        ' 23 and 24 are not visited.
        For h = 1 To GetFamilyUsersNum
            m_StrUserId = c_StrUsersId(h)
            DeleteUsers()
            DeleteUserPic()
        Next

        For h = 21 To 22
            m_StrUserId = c_StrUsersId(h)
            DeleteUsers()
            DeleteUserPic()
        Next

        DelFamilyHisByFam()
        DelFamilyVidByFam()

        DeleteFamily()

        ' If the deleted family is the one shown in frmTop, that view is reset. Otherwise
        ' m_StrFamId is set back to the loaded family and its user ids are read again, since the
        ' delete steps overwrote it.
        If loadedFamId = m_StrFamId Then
            loadedFamId = 0
            frmTop.ResetAllFamInf()
        Else
            m_StrFamId = loadedFamId
            GetFamilyUsersId()
        End If

    End Sub
    ''' <summary>
    ''' Builds the loading caption from the shared m_ names; when m_StrParentOneSet is "Father" or
    ''' "Mother", only that parent's name is used. loaderShow is shown modelessly, unlike the modal
    ''' dialog in frmLoaderShow.
    ''' </summary>
    Private Sub ShowLoader()

        If aLang = "Heb" Then

            loaderShow.lblMessageOnly.Text = "מטעין את משפחת " & m_StrAbaName & m_strLang & m_StrImaName & " " & m_StrFamName
            If m_StrParentOneSet = "Father" Then loaderShow.lblMessageOnly.Text = "מטעין את משפחת " & m_StrAbaName & " " & m_StrFamName
            If m_StrParentOneSet = "Mother" Then loaderShow.lblMessageOnly.Text = "מטעין את משפחת " & m_StrImaName & " " & m_StrFamName

            loaderShow.lblMessageOnlyTop.Text = "נא המתן ..."

        End If

        If aLang = "Eng" Then

            loaderShow.lblMessageOnly.Text = "Loading " & m_StrAbaName & m_strLang & m_StrImaName & " " & m_StrFamName & " Family"
            If m_StrParentOneSet = "Father" Then loaderShow.lblMessageOnly.Text = "Loading " & m_StrAbaName & " " & m_StrFamName & " Family"
            If m_StrParentOneSet = "Mother" Then loaderShow.lblMessageOnly.Text = "Loading " & m_StrImaName & " " & m_StrFamName & " Family"

            loaderShow.lblMessageOnlyTop.Text = "Please Wait ..."

        End If

        loaderShow.Show()

    End Sub

    Private Sub dtg_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellContentClick

    End Sub

    Private Sub dtg_ColumnHeaderMouseClick1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dtg.ColumnHeaderMouseClick

        ' The grid's own sort has rebuilt the rows, so the display columns are written again.
        If FormFocusFrmListSet = "ShowFamilyList" Or FormFocusFrmListSet = "ShowFamilyTree" Then shortFamilyDtg()
        If FormFocusFrmListSet = "ShowUsersList" Or FormFocusFrmListSet = "ShowUsersTree" Then shortUsersDtg()
        txtFind.SelectAll()
        txtFind.Focus()

    End Sub

    ' Mono's grid raises no ColumnHeaderMouseDoubleClick, so a double-click on a header is taken
    ' from the grid's MouseDoubleClick.
    Private Sub dtg_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dtg.MouseDoubleClick
        ' The hit test tells whether the double-click landed on a header or a cell.
        Dim h As DataGridView.HitTestInfo = dtg.HitTest(e.X, e.Y)
        ' A row index of -1 marks a header, as in the grid's own header events.
        If h.Type = DataGridViewHitTestType.ColumnHeader Then dtg_ColumnHeaderMouseDoubleClick1(dtg, New DataGridViewCellMouseEventArgs(h.ColumnIndex, -1, e.X, e.Y, e))
    End Sub

    ''' <summary>
    ''' Maps the double-clicked column to a search field. For date and gender columns it also sorts
    ''' by the hidden raw column, since display text such as 00/03/1950 would not sort by date. The
    ''' display columns are rewritten after the sort, and TxtFindTextDef then writes the hint for
    ''' the new field.
    ''' </summary>
    Private Sub dtg_ColumnHeaderMouseDoubleClick1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)

        Dim d As DataGridViewColumn = dtg.Columns(e.ColumnIndex)

        ' Only ShowFamilyList maps family columns, so in ShowFamilyTree a double-click changes
        ' neither the search field nor the sort.
        If FormFocusFrmListSet = "ShowFamilyList" Then

            If d.Index = 1 Then userString = "familyname"
            If d.Index = 2 Then userString = "fathername"
            If d.Index = 3 Then userString = "mothername"
            If d.Index = 4 Then userString = "familyoldname"
            If d.Index = 7 Then userString = "childnum"

            If d.Index = 5 Then
                userString = "weddate"
                Dim aSortCoulmnName = dtg.Columns(e.ColumnIndex).Name
                ' The toggle starts at Nothing, so the first pass gives "Des" and Descending and
                ' the next gives "Asc" and Ascending.
                If SortDirect = "Des" Then
                    SortDirect = "Asc"
                    SortDirection = System.ComponentModel.ListSortDirection.Ascending
                Else
                    SortDirect = "Des"
                    SortDirection = System.ComponentModel.ListSortDirection.Descending
                End If

                With dtg
                    ' The wedding header sorts by the raw WedDate in column 11, which is named
                    ' "weddate".
                    .Sort(.Columns("weddate"), SortDirection)
                    .Columns("weddate").HeaderCell.SortGlyphDirection = SortDirection
                End With
            End If


            If d.Index = 6 Then

                userString = "str2"
                Dim aSortCoulmnName = dtg.Columns(e.ColumnIndex).Name
                If SortDirect = "Des" Then
                    SortDirect = "Asc"
                    SortDirection = System.ComponentModel.ListSortDirection.Ascending
                Else
                    SortDirect = "Des"
                    SortDirection = System.ComponentModel.ListSortDirection.Descending
                End If

                With dtg
                    ' The Hebrew-date header sorts by column 8, HebDate, which is bound to abaid.
                    .Sort(.Columns("HebDate"), SortDirection)
                    .Columns("HebDate").HeaderCell.SortGlyphDirection = SortDirection
                End With
            End If

            shortFamilyDtg()

        End If


        If FormFocusFrmListSet = "ShowUsersList" Or FormFocusFrmListSet = "ShowUsersTree" Then

            If d.Index = 1 Then userString = "userbname"
            If d.Index = 2 Then userString = "userbfam"
            If d.Index = 3 Then userString = "userofam"
            If d.Index = 4 Then userString = "benbat"
            If d.Index = 5 Then userString = "userima"
            If d.Index = 6 Then userString = "useraba"

            If d.Index = 7 Then
                userString = "userdate"

                Dim s = dtg.Columns(e.ColumnIndex).Name

                If SortDirect = "Des" Then
                    SortDirect = "Asc"
                    SortDirection = System.ComponentModel.ListSortDirection.Ascending
                Else
                    SortDirect = "Des"
                    SortDirection = System.ComponentModel.ListSortDirection.Descending
                End If

                With dtg
                    ' Sort the DataGridView by the NEW column
                    .Sort(.Columns("BirthDate"), SortDirection)
                    .Columns("BirthDate").HeaderCell.SortGlyphDirection = SortDirection
                End With
            End If

            If d.Index = 8 Then
                userString = "userburndateheb"

                Dim s = dtg.Columns(e.ColumnIndex).Name

                If SortDirect = "Des" Then
                    SortDirect = "Asc"
                    SortDirection = System.ComponentModel.ListSortDirection.Ascending
                Else
                    SortDirect = "Des"
                    SortDirection = System.ComponentModel.ListSortDirection.Descending
                End If

                With dtg
                    ' Sort the DataGridView by the NEW column
                    .Sort(.Columns("str4"), SortDirection)
                    .Columns("str4").HeaderCell.SortGlyphDirection = SortDirection
                End With
            End If

            ' The gender header sets the field again and sorts by the hidden benbat column,
            ' Gender2.
            If d.Index = 4 Then
                userString = "benbat"

                Dim s = dtg.Columns(e.ColumnIndex).Name

                If SortDirect = "Des" Then
                    SortDirect = "Asc"
                    SortDirection = System.ComponentModel.ListSortDirection.Ascending
                Else
                    SortDirect = "Des"
                    SortDirection = System.ComponentModel.ListSortDirection.Descending
                End If

                With dtg
                    ' Sort the DataGridView by the NEW column
                    .Sort(.Columns("Gender2"), SortDirection)
                    .Columns("Gender2").HeaderCell.SortGlyphDirection = SortDirection
                End With
            End If


            ' The sort rebuilt the rows, so the unbound gender cells and the formatted dates are
            ' written again.
            shortUsersDtg()

        End If

        TxtFindTextDef()

    End Sub

    Private Sub BtnReset_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub BtnReset_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Me.Cursor = Cursors.Hand

    End Sub


    Private Sub BtnExcel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub BtnExcel_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Me.Cursor = Cursors.Hand

    End Sub

    Private Sub BtnHome_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub BtnHome_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Me.Cursor = Cursors.Hand

    End Sub

    Private Sub TableLayoutPanel2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TlpUp.MouseMove
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub TableLayoutPanel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpUp.Paint

    End Sub

    Private Sub lblHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHelp.Click

    End Sub

    ''' <summary>
    ''' The confirmation panel's delete button runs DelFamilyApprove on the family kept from the
    ''' click, then closes the list.
    ''' </summary>
    Private Sub BtnFamilyApproveDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFamilyApproveDel.Click

        DelFamilyApprove()
        CloseList()

    End Sub

    ''' <summary>
    ''' Closes the list without touching any data.
    ''' </summary>
    Private Sub BtnCancelDelFam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelDelFam.Click
        CloseList()

    End Sub


    Private Sub TlpDelFamilyApprove_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpDelFamilyApprove.Paint

    End Sub

    Private Sub lblWarning2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWarning2.Click

    End Sub

    ''' <summary>
    ''' Starts Excel through COM interop, adds a new workbook and writes the grid into it. Row 1
    ''' holds the headers and row n+2 holds grid row n. Column 1 holds a running number in place of
    ''' the hidden id column. Excel is left open and visible.
    ''' </summary>
    Private Sub BtnExcel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcel.Click

        Dim objApp_Excel As New Microsoft.Office.Interop.Excel.Application
        Dim objBook_Excel As Microsoft.Office.Interop.Excel.Workbook
        Dim objBooks_Excel As Microsoft.Office.Interop.Excel.Workbooks = objApp_Excel.Workbooks
        Dim Missing As Object = System.Reflection.Missing.Value ' Managing Missing Values
        Dim objTable_Excel As Microsoft.Office.Interop.Excel.Worksheet
        objBook_Excel = objBooks_Excel.Add(Missing)

        Dim r, c As Integer
        Dim t As Integer
        Dim rnum As Integer


        ' The first sheet is looked up by its English name, and by its Hebrew-localized name if
        ' that lookup throws.
        Try
            objTable_Excel = CType(objBook_Excel.Sheets("sheet1"), Microsoft.Office.Interop.Excel.Worksheet)
        Catch ex As Exception
            objTable_Excel = CType(objBook_Excel.Sheets("גיליון1"), Microsoft.Office.Interop.Excel.Worksheet)
        End Try

        ' c is the last grid column exported: 13 - 6 = 7 for families (up to the child count) and
        ' 13 - 5 = 8 for users (up to the Hebrew birth date).
        If FormFocusFrmListSet = "ShowFamilyList" Then c = dtg.ColumnCount - 6
        If FormFocusFrmListSet = "ShowUsersList" Then c = dtg.ColumnCount - 5

        r = dtg.RowCount

        With TlpExcelExportWait
            .Left = (Me.Width - .Width) / 2
            .Top = (Me.Height - .Height) / 2
            .Visible = True
        End With

        Application.DoEvents()

        If aLang = "Heb" Then
            lblWait.Text = "אנא המתן ..."
            lblWait2.Text = "מעלה " & r & " רשומות לאקסל, נא המתן לסיום"
        End If

        If aLang = "Eng" Then
            lblWait.Text = "Please Wait ..."
            lblWait2.Text = "Loading " & r & " Record on Excel, Please Wait"
        End If

        ProgressBar1.Maximum = r

        Me.Cursor = Cursors.WaitCursor

        For rnum = 0 To r - 1
            ProgressBar1.Value = rnum


            ' The header row is written again for every data row; t = 0 gives the header of the
            ' numbering column.
            For t = 0 To c
                If t = 0 Then

                    objTable_Excel.Cells(1, t + 1) = "מספור"

                Else
                    objTable_Excel.Cells(1, t + 1) = dtg.Columns(t).HeaderText.ToString


                End If
                objTable_Excel.Cells(1, t + 1).Font.Bold = True


                If t = 0 Then
                    objTable_Excel.Cells(rnum + 2, 1) = rnum + 1

                ElseIf FormFocusFrmListSet = "ShowFamilyList" Then

                    ' Wedding date: the first 10 characters, with 01/01/0001 written as empty.
                    If t = 5 Then
                        Dim QQ2 As String
                        QQ2 = Mid(dtg(t, rnum).Value.ToString, 1, 10)
                        If QQ2 = "01/01/0001" Then QQ2 = ""
                        objTable_Excel.Cells(rnum + 2, t + 1) = QQ2
                    Else

                        ' A child count of 0 is exported as empty, and the GoTo skips the general
                        ' write.
                        If t = 6 Then If dtg(t, rnum).Value.ToString = "0" Then objTable_Excel.Cells(rnum + 2, t + 1) = "" : _
                        GoTo NextT

                        objTable_Excel.Cells(rnum + 2, t + 1) = dtg(t, rnum).Value.ToString

                    End If

                ElseIf FormFocusFrmListSet = "ShowUsersList" Then

                    ' Birth date: the first 10 characters of the shown date, with 01/01/0001
                    ' written as empty. A Hebrew date of "0" is also written as empty.
                    If t = 7 Then
                        Dim QQ2 As String
                        QQ2 = Mid(dtg(t, rnum).Value.ToString, 1, 10)
                        If QQ2 = "01/01/0001" Then QQ2 = ""
                        objTable_Excel.Cells(rnum + 2, t + 1) = QQ2
                    ElseIf t = 8 AndAlso dtg(t, rnum).Value.ToString = "0" Then
                        objTable_Excel.Cells(rnum + 2, t + 1) = ""
                    Else
                        objTable_Excel.Cells(rnum + 2, t + 1) = dtg(t, rnum).Value.ToString
                    End If

                End If

NextT:


            Next t
        Next rnum

        objApp_Excel.Visible = True

        TlpExcelExportWait.Visible = False

        Me.Cursor = Cursors.Arrow

        Me.BringToFront()

    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click

    End Sub

    ''' <summary>
    ''' In English the help panel goes near the right edge: a 1000 px form and a 200 px panel give
    ''' Left = 1000 - 230 = 770. In other languages it lines up with the help button.
    ''' </summary>
    Private Sub BtnHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHelp.MouseEnter

        With PnlHelp

            If aLang = "Eng" Then

                .Left = Me.Width - PnlHelp.Width * 1.15

            Else
                .Left = BtnHelp.Left

            End If
            .Visible = True

        End With

        Me.Cursor = Cursors.Hand

    End Sub

    Private Sub BtnHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHelp.MouseLeave

        PnlHelp.Visible = False

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub BtnHelp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnHelp.MouseMove

    End Sub

    ''' <summary>
    ''' Each tick advances snia. Ticks 1 to 8 alternate yellow and light blue, and tick 10 stops the
    ''' timer and puts the usage hint back.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        snia = snia + 1

        If snia >= 10 Then

            snia = 0
            Timer1.Enabled = False

            If aLang = "Heb" Then lblExplain.Text = "לחיצה אחת למיון - שתי לחיצות לחיפוש"
            If aLang = "Eng" Then lblExplain.Text = "One Click to Sort - Two Clicks to Search"

        End If

        If snia = 1 Then lblExplain.BackColor = Color.Yellow
        If snia = 2 Then lblExplain.BackColor = Color.LightSkyBlue
        If snia = 3 Then lblExplain.BackColor = Color.Yellow
        If snia = 4 Then lblExplain.BackColor = Color.LightSkyBlue
        If snia = 5 Then lblExplain.BackColor = Color.Yellow
        If snia = 6 Then lblExplain.BackColor = Color.LightSkyBlue
        If snia = 7 Then lblExplain.BackColor = Color.Yellow
        If snia = 8 Then lblExplain.BackColor = Color.LightSkyBlue

    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click

        CloseList()

    End Sub

    ''' <summary>
    ''' Puts the hint back, which refills the grid unfiltered. SortDirect is set to "Asc" so the
    ''' next double-click sorts descending. The grid is then sorted by the hidden id column in the
    ''' current SortDirection. In ShowFamilyTree mode no sort is applied.
    ''' </summary>
    Private Sub BtnReset_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReset.Click
        TxtFindSetDef = True
        TxtFindTextDef()
        SortDirect = "Asc"

        If FormFocusFrmListSet = "ShowUsersList" Or FormFocusFrmListSet = "ShowUsersTree" Then
            With dtg
                .Sort(.Columns("UserId"), SortDirection)
                .Columns("UserId").HeaderCell.SortGlyphDirection = SortDirection
            End With
            shortUsersDtg()
        End If

        If FormFocusFrmListSet = "ShowFamilyList" Then
            With dtg
                .Sort(.Columns("FamId"), SortDirection)
                .Columns("FamId").HeaderCell.SortGlyphDirection = SortDirection
            End With
            shortFamilyDtg()
        End If

    End Sub

End Class
