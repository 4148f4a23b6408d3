''' <summary>
''' Shows picture subjects (rows of tbl_sys whose sysname is 'PicCategory') in a grid and lets the
''' user add or rename them. Load sets the language, builds two bound columns over the shared
''' dataset table "sys" and fills it. A row click enters edit mode, Add enters new mode, and Save
''' sends the text through the shared update or save routine chosen by stat, then reloads the grid.
''' Closing refreshes whichever picture form opened it. The connection, dataset, language and
''' colours all live in the shared varaiables module.
''' </summary>
Public Class frmPicSubject
    ''' <summary>
    ''' Holds the sysid of the last clicked row and is used only when stat is "Edit".
    ''' </summary>
    Private SubEditId As Integer
    ''' <summary>
    ''' Holds "Edit", "Add" or "Non" after a save; until a row or Add is clicked it is Nothing, so
    ''' Save only reloads.
    ''' </summary>
    Private stat As String
    ''' <summary>
    ''' Set by any save, so Home refreshes frmEditPic only when something changed.
    ''' </summary>
    Private SubjectChanged As Boolean
    Private Sub BtnHome_Click(sender As System.Object, e As System.EventArgs) Handles BtnHome.Click
        ' frmEditPic is refreshed only when a subject was saved, but frmAddPics reloads its
        ' subjects on every return. An open frmAddPics is the caller, as EditPicForm stays set
        ' after frmEditPic closes.
        If (varaiables.EditPicForm = "Family" Or varaiables.EditPicForm = "User" Or varaiables.EditPicForm = "Zog") And Not frmAddPics.Visible Then
            If SubjectChanged Then
                frmEditPic.getSubjects()
                frmEditPic.BtnSubbjects.Enabled = True
                frmEditPic.BringToFront()
            End If
        Else
            frmAddPics.loadSubjects()
        End If
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub dtg_CellClick(sender As System.Object, _
    e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles dtg.CellClick
        ' A header click gives RowIndex -1, which would make the Rows lookup fail.
        If e.RowIndex < 0 Then
            Return
        End If

        ' Cells(0) is the hidden sysid column and Cells(1) the var1 subject text, as set up in
        ' showDtgColumns.
        SubEditId = dtg.Rows(e.RowIndex).Cells(0).Value
        txtSubject.Text = dtg.Rows(e.RowIndex).Cells(1).Value
        stat = "Edit"
        If varaiables.aLang = "Heb" Then
            BtnSave.Text = "עדכן"
        Else
            BtnSave.Text = "Update"
        End If
        TlpTxt.Visible = True
        BtnSave.Visible = True
        BtnAdd.Visible = True


    End Sub
    Private Sub dtg_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellContentClick

    End Sub
    Private Sub setFormLang()
        ' Only "Heb" and "Eng" are handled; any other value keeps the designer text.
        If varaiables.aLang = "Heb" Then
            Me.Text = "נושאים לתמונות"
            BtnHome.Text = "בית"
            BtnAdd.Text = "הוסף"
            BtnSave.Text = "שמור"
            lblName.Text = "שם הנושא"
            lblSubjectList.Text = "רשימת הנושאים"
        End If
        If varaiables.aLang = "Eng" Then
            Me.Text = "Subject for Pictures"
            BtnHome.Text = "Home"
            BtnAdd.Text = "Add"
            BtnSave.Text = "Save"
            lblName.Text = "Subject Name"
            lblSubjectList.Text = "Subjects List"
        End If
    End Sub

    Private Sub frmPicSubject_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        setFormLang()
        showDtgColumns()
        getSubjects()
    End Sub
    Private Sub showDtgColumns()
        With dtg
            .AutoGenerateColumns = False
            ' With auto-generation off, only these two columns appear, though SELECT * returns
            ' every column of tbl_sys.
            .ColumnCount = 2
        End With

        With dtg.Columns(0)
            .Name = "sysid"
            .HeaderText = "Id"
            .DataPropertyName = "sysid"
            .Width = 5
            .Visible = False
        End With

        With dtg.Columns(1)
            .Name = "var1"
            If varaiables.aLang = "Heb" Then .HeaderText = "שם הנושא"
            If varaiables.aLang = "Eng" Then .HeaderText = "Subject Name"

            .DataPropertyName = "var1"
            ' Fills the grid width less 20 pixels, so a 300-pixel grid gets a 280-pixel column.
            .Width = (dtg.Width - 20)
            .Visible = True
        End With
        ' Bound after the columns have their property names, which Mono reads only when binding.
        dtg.DataSource = varaiables.ds.Tables("sys")


    End Sub
    Private Sub getSubjects()
        If varaiables.con.State = ConnectionState.Closed Then
            varaiables.con.Open()
        End If
        ' Clears every table in the shared dataset so that Fill replaces the "sys" rows instead of
        ' appending duplicates.
        varaiables.ds.Clear()

        varaiables.sql = "SELECT * FROM tbl_sys  where sysname  = 'PicCategory' "

        varaiables.da = New OleDb.OleDbDataAdapter(varaiables.sql, varaiables.con)

        ' fill data control
        varaiables.da.Fill(varaiables.ds, "sys")
        varaiables.MaxRows = varaiables.ds.Tables("sys").Rows.Count
        ' The connection is always left closed, whether or not this method opened it.
        If varaiables.con.State = ConnectionState.Open Then
            varaiables.con.Close()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        ' Neither branch runs for "Non" or Nothing, but the grid is still reloaded.
        If stat = "Edit" Then
            varaiables.p_SubjectId = SubEditId
            varaiables.p_SubjectText = txtSubject.Text
            varaiables.UpdatePicSubject()
            SubjectChanged = True
        End If
        If stat = "Add" Then
            varaiables.p_SubjectText = txtSubject.Text
            varaiables.SavePicSubject()
            SubjectChanged = True
        End If

        getSubjects()
        stat = "Non"
        ' Clearing the text raises TextChanged, which shows Save, so Save must be hidden after
        ' this line.
        txtSubject.Text = ""
        BtnSave.Visible = False
        TlpTxt.Visible = False
        BtnAdd.Visible = True

    End Sub

    Private Sub BtnAdd_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdd.Click
        txtSubject.Text = ""
        ' Add stays hidden until the next save or row click brings it back.
        BtnAdd.Visible = False
        stat = "Add"
        If varaiables.aLang = "Heb" Then
            BtnSave.Text = "שמור"
        Else
            BtnSave.Text = "Save"
        End If
        TlpTxt.Visible = True
    End Sub

    Private Sub txtSubject_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSubject.TextChanged
        ' Any edit shows Save, even while no mode is set.
        BtnSave.Visible = True
    End Sub

    Private Sub TlpPicSubjects_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles TlpPicSubjects.Paint

    End Sub

    Private Sub frmPicSubject_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Zero means no colour was chosen; otherwise the colours are applied again on each paint.
        If varaiables.ColorSelectInt <> 0 Then
            setColor()
        End If
    End Sub
    Private Sub setColor()
        ' The High shade colours the main panel, the base shade the buttons and the Low shade the
        ' top panel, each read as an ARGB integer.
        TlpPicSubjects.BackColor = Color.FromArgb(varaiables.ColorSelectIntHigh)
        BtnHome.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnAdd.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnSave.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        tlpUp.BackColor = Color.FromArgb(varaiables.ColorSelectIntLow)

    End Sub
End Class
