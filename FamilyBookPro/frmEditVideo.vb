''' <summary>
''' Lists, adds and edits the video clip records of the loaded family in tbl_vid, taking new clips
''' from the files in FBVidFolderLocation. The grid dtg serves two modes chosen by VidStat: in "Add"
''' showVidToAdd fills it with the folder's file names, and in "Edit" GetFamilyVideo fills the
''' shared dataset table "video" and showVidToEdit binds the grid to it. Clicking a row runs
''' ShowVid, which loads the text fields and points the media player at the clip; BtnSave then
''' inserts through SaveFamilyVideo or rewrites the row through UpdateFamilyVideo, and BtnDel with
''' BtnDelSure delete it in two steps. Status text goes into msgStr and is shown by messageOnVid,
''' which blinks LblMessage through TmrMessage; VidEdited tells BtnHome to reload the family on
''' leaving.
''' </summary>
Public Class frmEditVideo

    Dim userString As String
    ''' <summary>
    ''' True while txtFind shows the search prompt rather than text the user typed.
    ''' </summary>
    Dim TxtFindSetDef As Boolean
    Dim AddVidStatus As String
    ''' <summary>
    ''' Set after any save or delete; BtnHome reads it to decide whether the family must be
    ''' reloaded.
    ''' </summary>
    Dim VidEdited As Boolean
    ''' <summary>
    ''' Row count from the last GetFamilyVideo fill; zero disables BtnEditVid.
    ''' </summary>
    Dim EditVidMax As Integer
    ''' <summary>
    ''' Tick counter for the message blink; messageOnVid and tmrMessageStop both reset it to 0.
    ''' </summary>
    Dim snia As Integer
    ''' <summary>
    ''' Grid row index of the last click, read by ShowVid.
    ''' </summary>
    Dim iVidEdit As Integer
    ''' <summary>
    ''' vidid of the clicked record, the key used by UpdateFamilyVideo and DelVid; ShowVid resets it
    ''' to 0 and sets it only in Edit mode.
    ''' </summary>
    Dim VidEditId As Integer
    ''' <summary>
    ''' Becomes true once tmrVideo has stored a nonzero clip duration.
    ''' </summary>
    Dim DorationSet As Boolean
    Dim TimeAdd As Integer
    ''' <summary>
    ''' "Add" or "Edit"; it picks the grid layout, which cells ShowVid reads and which path BtnSave
    ''' takes.
    ''' </summary>
    Dim VidStat As String
    ''' <summary>
    ''' Number of files found in the video folder by the last showVidToAdd pass.
    ''' </summary>
    Dim VidInFolderNum As Integer


    Private Sub BtnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHome.Click
        ' The family is reloaded only when a save or delete happened here.
        If VidEdited Then
            LoadOrRefresh = "Refresh"
            frmTop.loadFamily()
        End If
        ' Turns frmTop's actions back on, pairing with StopAllFrmTopAction in the Load handler.
        frmTop.TmrActionEnable()
        Me.Close()
        Me.Dispose()
        frmTop.BringToFront()

        frmMp3.Mp3Play()

       
    End Sub
    ''' <summary>
    ''' Sets captions only for "Heb" or "Eng"; any other aLang value leaves the designer text.
    ''' </summary>
    Private Sub SetFormLang()


        If aLang = "Heb" Then
            Me.Text = "עריכה והוספה של קטעי וידאו של משפחת" & LoadFamilyFullNameStr
            BtnHome.Text = "בית"
            BtnEditVid.Text = "עריכת פרטים"
            BtnAddVid.Text = "הוספת קטעים"
            BtnDel.Text = "מחק"
            BtnDelSure.Text = "אשר מחיקה"
            LblVidDescribe.Text = "תיאור"
            LblVidTitle.Text = "כותרת"
            LblVidPeriod.Text = "תקופה"
            lblStart.Text = "התחלה"
            LblEnd.Text = "סיום"
            BtnShowVidFolder.Text = "ספריית וידאו"

        End If
        If aLang = "Eng" Then

            Me.Text = "Edit and Add Family Video Clips of " & LoadFamilyFullNameStr
            BtnHome.Text = "Home"
            BtnEditVid.Text = "Edit Details"
            BtnAddVid.Text = "Add Video"
            BtnDel.Text = "Delete"
            BtnDelSure.Text = "Approve Delete"
            LblVidDescribe.Text = "Description"
            LblVidTitle.Text = "Title"
            LblVidPeriod.Text = "Period"
            lblStart.Text = "Start"
            LblEnd.Text = "End"
            BtnShowVidFolder.Text = "Video Folder"
        End If

    End Sub

    Private Sub TlpTop_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpTop.Paint
       
    End Sub

    Private Sub frmEditVideo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' frmTop's actions stay stopped until BtnHome turns them back on.
        frmTop.StopAllFrmTopAction()
        ' The form takes 90% of the screen height and 87.5% of its width, so a 1080-pixel-high
        ' screen gives a 972-pixel form.
        Me.Height = HReso * 9 / 10
        Me.Width = WReso * 7 / 8

        ' Dividing the spare height by 2.5 instead of 2 sets the form above centre: 140 spare
        ' pixels give a top of 56 rather than 70.
        Me.Top = (HReso - Me.ClientSize.Height) / 2.5
        Me.Left = (WReso - Me.ClientSize.Width) / 2

        SetFormLang()
        ' Save stays hidden until the user clicks an edit field, which calls IsChanged.
        BtnSave.Visible = False

        With dtg.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Navy
            .ForeColor = Color.White
            .Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold)
        End With
        dtg.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        dtg.ColumnHeadersHeight = 30
        If txtFind.Text = "" Then
            TxtFindTextDef()
        End If
        txtFind.Focus()
        txtFind.SelectAll()
        ' Opens in file-list mode: RefreshAddFiles leaves the grid showing the folder's files.
        AddVidStatus = "Choose"

        RefreshAddFiles()

    End Sub
    ''' <summary>
    ''' Refreshes the folder list and enables Add only when files exist, then reloads the family
    ''' rows so Edit is enabled only when records exist.
    ''' </summary>
    Private Sub RefreshAddFiles()
        showVidToAdd()
        If VidInFolderNum > 0 Then
            BtnAddVid.Enabled = True
        Else
            BtnAddVid.Enabled = False
            If aLang = "Heb" Then
                msgStr = "ספריית הוידאו ריקה" & vbCrLf & "העתק קודם קטעים לספריית הוידאו"

            End If

            If aLang = "Eng" Then
                msgStr = "Video Folder is Empty" & vbCrLf & "Copy Video Files to Video Folder first"

            End If
            ' An empty or unreadable folder disables Add and shows the warning.
            messageOnVid()
        End If
        ' The grid is no longer bound at this point, so this fill only updates EditVidMax and the
        ' dataset, not what is shown.
        GetFamilyVideo()
        If EditVidMax > 0 Then
            BtnEditVid.Enabled = True
        Else
            BtnEditVid.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' ShowVid reads these eight columns by index (0 id, 1 file, 3 title, 4 details, 5 period, 6
    ''' start, 7 end), so their order must stay as built here.
    ''' </summary>
    Private Sub showVidToEdit()

        With dtg

            ' Removes the single column left by the file-list layout before the edit layout is
            ' built.
            .Columns.Clear()
            ' Without this the binding would add a column for every table field beside these
            ' eight.
            .AutoGenerateColumns = False
            .ColumnCount = 8

            .Columns(0).Name = "VidId"
            .Columns(0).HeaderText = "Vid Id"
            .Columns(0).DataPropertyName = "vidid"
            ' Hidden columns stay in the grid so ShowVid can read the id and the start and end
            ' values by index.
            ' 5 is the least width a column takes: .NET raises a smaller width to it, Mono throws.
            .Columns(0).Width = 5
            .Columns(0).Visible = False

            .Columns(1).Name = "VidFile"
            If aLang = "Heb" Then
                .Columns(1).HeaderText = "שם קטע הוידאו"
            End If
            If aLang = "Eng" Then
                .Columns(1).HeaderText = "Video File Name"
            End If

            .Columns(1).DataPropertyName = "vidfile"
            .Columns(1).Width = 160
            .Columns(1).Visible = True

            .Columns(2).Name = "FamId"
            .Columns(2).HeaderText = "FamId"
            .Columns(2).DataPropertyName = "famid"
            .Columns(2).Width = 5
            .Columns(2).Visible = False

            .Columns(3).Name = "vidTitle"
            If aLang = "Heb" Then
                .Columns(3).HeaderText = "כותרת"
            End If
            If aLang = "Eng" Then
                .Columns(3).HeaderText = "Title"
            End If

            .Columns(3).DataPropertyName = "vidTitle"
            .Columns(3).Width = 120
            .Columns(3).Visible = True


            .Columns(4).Name = "VidDetails"
            If aLang = "Heb" Then
                .Columns(4).HeaderText = "תיאור"
            End If
            If aLang = "Eng" Then
                .Columns(4).HeaderText = "Describe"
            End If

            .Columns(4).DataPropertyName = "VidDetails"
            .Columns(4).Width = 120
            .Columns(4).Visible = True

            .Columns(5).Name = "Year"
            If aLang = "Heb" Then
                .Columns(5).HeaderText = "תקופה"
            End If
            If aLang = "Eng" Then
                .Columns(5).HeaderText = "Period"
            End If


            .Columns(5).DataPropertyName = "VidYear"
            .Columns(5).Width = 80
            .Columns(5).Visible = True

            ' var1 and var2 hold the start and end positions written from txtStart and txtEnd.
            .Columns(6).Name = "var1"
            .Columns(6).HeaderText = "var1"
            .Columns(6).DataPropertyName = "var1"
            .Columns(6).Width = 5
            .Columns(6).Visible = False

            .Columns(7).Name = "var2"
            .Columns(7).HeaderText = "var2"
            .Columns(7).DataPropertyName = "var2"
            .Columns(7).Width = 5
            .Columns(7).Visible = False
            ' Bound after the columns get their data names: Mono fills the cells only from the
            ' names set when binding.
            .DataSource = ds.Tables("video")
        End With


    End Sub
    ''' <summary>
    ''' Whitens every column, then highlights the column matching userString and puts its prompt
    ''' into txtFind and lblFind.
    ''' </summary>
    Private Sub TxtFindTextDef()
        Dim i As Integer
        ' Clears the highlight left by an earlier search field before a new one is marked.
        For i = 0 To dtg.Columns.Count - 1
            dtg.Columns(i).DefaultCellStyle.BackColor = Color.White
        Next

        If userString = "vidfile" Then

            If aLang = "Heb" Then
                txtFind.Text = "התחל לרשום כאן את שם קובץ הוידאו"
                lblFind.Text = "חיפוש לפי שם קובץ"
            End If
            If aLang = "Eng" Then
                txtFind.Text = "Start Writing Video File Name Here"
                lblFind.Text = "Serach By Video File Name"
            End If
            dtg.Columns(1).DefaultCellStyle.BackColor = Color.LightGray
        End If
        If userString = "vidTitle" Then


            If aLang = "Heb" Then
                txtFind.Text = "התחל לרשום כאן את כותרת הוידאו"
                lblFind.Text = "חיפוש לפי כותרת הוידאו"

            End If
            If aLang = "Eng" Then
                txtFind.Text = "Start Writing Video Title Here"
                lblFind.Text = "Serach by Video Title"
            End If
            dtg.Columns(3).DefaultCellStyle.BackColor = Color.LightGray
        End If

        If userString = "VidDetails" Then


            If aLang = "Heb" Then
                txtFind.Text = "התחל לרשום כאן את תיאור קטע הוידאו"
                lblFind.Text = "חיפוש לפי תיאור קטע הוידאו"
            End If
            If aLang = "Eng" Then
                txtFind.Text = "Start Writing Video Description Here"
                lblFind.Text = "Serach by Video Description"
            End If
            dtg.Columns(4).DefaultCellStyle.BackColor = Color.LightGray
        End If

        If userString = "Year" Then

            If aLang = "Heb" Then
                txtFind.Text = "התחל לרשום כאן את תקופה בה צולמם קטע הוידאו"
                lblFind.Text = "חיפוש לפי תקופה בה צולם קטע הוידאו"
            End If
            If aLang = "Eng" Then

                txtFind.Text = "Start Writing Video Period Here"
                lblFind.Text = "Serach by Video Period"
            End If

            dtg.Columns(5).DefaultCellStyle.BackColor = Color.LightGray
        End If

        ' Marks txtFind as holding the prompt, so typed text can be told apart from it.
        TxtFindSetDef = True
        txtFind.SelectAll()
        txtFind.Focus()
    End Sub

    ''' <summary>
    ''' Switches to Add mode and redraws the grid as the folder file list.
    ''' </summary>
    Private Sub BtnAddVid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddVid.Click
        VidStat = "Add"
        If aLang = "Heb" Then
            BtnSave.Text = "שמור"
        End If
        If aLang = "Eng" Then
            BtnSave.Text = "Save"
        End If
        BtnAddVid.Enabled = False
        TlpEditVid.Visible = True
        TlpVidEdit.Visible = False
        TlpDtg.Visible = True
        ' Edit is re-enabled so the user can switch back to the records.
        BtnEditVid.Enabled = True
        RefreshAddFiles()


    End Sub
    ''' <summary>
    ''' Builds a one-column, unbound grid and adds a row for each file in the video folder.
    ''' </summary>
    Private Sub showVidToAdd()
        ' Reset so the count covers this pass only.
        VidInFolderNum = 0
        Try
            With dtg

                .Columns.Clear()

                ' The grid must be unbound, since a bound DataGridView refuses Rows.Add.
                .DataSource = Nothing

                .AutoGenerateColumns = False
                .ColumnCount = 1
                .Columns(0).Name = "VidFile"
                If aLang = "Heb" Then
                    .Columns(0).HeaderText = "רשימת קטעי הוידאו בספרית FBVideo"
                End If
                If aLang = "Eng" Then
                    .Columns(0).HeaderText = "Video File List in FBVideo Folder"
                End If

                .Columns(0).DataPropertyName = "vidfile"
                .Columns(0).Width = 350
                .Columns(0).Visible = True

            End With
            Dim dirinfo As New System.IO.DirectoryInfo(FBVidFolderLocation)
            Dim fileinfo As System.IO.FileInfo

            ' GetFiles returns every file in the folder with no extension filter, so every file is
            ' offered as a clip.
            For Each fileinfo In dirinfo.GetFiles()
                VidInFolderNum = VidInFolderNum + 1
                dtg.Rows.Add(fileinfo.Name)
            Next
        Catch ex As Exception
            GoTo myExit
        End Try
myExit:


    End Sub

    ''' <summary>
    ''' Binds the grid to the family rows, loaded afresh so that a link just saved is listed with
    ''' its id.
    ''' </summary>
    Private Sub BtnEditVid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditVid.Click
        VidStat = "Edit"
        GetFamilyVideo()
        showVidToEdit()
        vidEditShow()
        If aLang = "Heb" Then
            BtnSave.Text = "עדכן"
        End If
        If aLang = "Eng" Then
            BtnSave.Text = "Update"
        End If
        ' With no records the panels are left as they are and only the message is shown.
        If EditVidMax = 0 Then
            If aLang = "Heb" Then
                msgStr = "אין קטעי וידאו לעריכה"
            End If
            If aLang = "Eng" Then
                msgStr = "No Video Clips to Edit"
            End If
            messageOnVid()
        Else
            BtnAddVid.Enabled = True
            TlpEditVid.Visible = True
            TlpVidEdit.Visible = False
            TlpDtg.Visible = True
        End If
        ' Edit stays disabled until Add or RefreshAddFiles enables it again.
        BtnEditVid.Enabled = False
    End Sub
    Private Sub vidEditShow()

        userString = "vidname"

        If txtFind.Text = "" Then
            TxtFindSetDef = True
            TxtFindTextDef()
        End If

    End Sub
    ''' <summary>
    ''' Fills the shared table "video" with the loaded family's records and sets EditVidMax.
    ''' </summary>
    Private Sub GetFamilyVideo()

        ' An open connection is reused; the connection is closed at the end either way.
        If con.State = ConnectionState.Closed Then
            con.Open()

        End If

        ' Empties every table in ds, so the fill below does not add to rows left by an earlier
        ' fill.
        ds.Clear()
        ' With loadedFamId 0 the table stays empty and EditVidMax keeps its earlier value.
        If loadedFamId <> 0 Then

            ' OleDb matches parameters by position, so the "@famid" name only labels the value for
            ' the single ?.
            sql = "SELECT * FROM tbl_vid where famid = ?"
            da = New OleDb.OleDbDataAdapter(sql, con)
            da.SelectCommand.Parameters.AddWithValue("@famid", loadedFamId)
            da.Fill(ds, "video")
            EditVidMax = ds.Tables("video").Rows.Count

        End If
        If con.State = ConnectionState.Open Then
            con.Close()

        End If
    End Sub

    ''' <summary>
    ''' Puts the prompt back into txtFind and the column highlight back on the grid.
    ''' </summary>
    Private Sub BtnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReset.Click
        TxtFindSetDef = True
        TxtFindTextDef()

    End Sub

    ''' <summary>
    ''' Typed text shorter than 20 characters just clears the prompt flag: "abc" gives length 3 and
    ''' returns. At 20 or more the prompt is restored.
    ''' </summary>
    Private Sub txtFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged
        If Len(txtFind.Text) < 20 Then
            TxtFindSetDef = False
            Exit Sub
        End If
        TxtFindSetDef = True
        TxtFindTextDef()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' The mode chosen by the Add or Edit button decides whether the form inserts or updates.
        If VidStat = "Edit" Then
            UpdateFamilyVideo()
            If aLang = "Heb" Then
                msgStr = "פרטי קטע הוידאו עודכנו"
            End If
            If aLang = "Eng" Then
                msgStr = "Video Info has been Updated"
            End If
        End If
        If VidStat = "Add" Then
            SaveFamilyVideo()
            If aLang = "Heb" Then
                msgStr = "קטע הוידאו נשמר"
            End If
            If aLang = "Eng" Then
                msgStr = "Video Link as Saved"
            End If
        End If
        ' The edit panel closes after saving, so another row must be clicked before editing again.
        TlpVidEdit.Visible = False
        BtnSave.Visible = False
        messageOnVid()
        VidEdited = True


    End Sub
    ''' <summary>
    ''' Inserts a new tbl_vid row from the edit fields through a data adapter whose insert command
    ''' the command builder derives from the select.
    ''' </summary>
    Private Sub SaveFamilyVideo()

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        Dim row As DataRow
        Dim sql As String

        ' The whole table is selected only so the builder can derive INSERT from its columns.
        sql = "select * from tbl_vid;"
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        With cmd
            .CommandType = CommandType.Text
            .Connection = con
            .CommandText = sql
        End With
        da = New OleDb.OleDbDataAdapter(cmd)
        da.SelectCommand = cmd
        ' The builder attaches itself to da; it must exist before Update so the adapter has an
        ' insert command.
        Dim builder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(da)
        da.Fill(ds, "video")

        ' The row is added before its fields are set; it stays in the Added state, so Update sends
        ' it as an INSERT.
        row = ds.Tables("video").NewRow()
        ds.Tables("video").Rows.Add(row)

        row("VidTitle") = CStr(TxtVidTitle.Text)
        row("VidDetails") = CStr(TxtVidDescribe.Text)
        row("VidFile") = CStr(LblVidNameText.Text)
        ' An empty period is stored as 0.
        If TxtVidPeriod.Text = "" Then
            row("VidYear") = CInt(0)
        Else
            row("VidYear") = TxtVidPeriod.Text
        End If

        row("famid") = loadedFamId

        row("var1") = txtStart.Text
        row("var2") = txtEnd.Text
        ' The remaining fields get "0" so none is left empty.
        row("str1") = "0"
        row("str2") = "0"
        row("str3") = "0"
        row("str4") = "0"
        row("var3") = "0"
        row("var4") = "0"
        ' Only the new row is written; rows loaded by Fill are unchanged and are not sent.
        da.Update(ds, "video")
        If con.State = ConnectionState.Open Then
            con.Close()

        End If


    End Sub

    ''' <summary>
    ''' Reloads the one record keyed by VidEditId, overwrites its fields from the edit boxes and
    ''' writes it back.
    ''' </summary>
    Public Sub UpdateFamilyVideo()

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If



        ' Clearing ds first makes the single record row 0 of "video".
        ds.Clear()

        sql = "SELECT * FROM tbl_vid where vidid = ?"
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@vidid", VidEditId)
        ' If no record matches VidEditId, the table is empty and Rows(0) below raises an
        ' exception.
        da.Fill(ds, "video")
        ' Fields are set by position in tbl_vid: 1 title, 2 details, 4 year, 10 and 11 start and
        ' end; a change to the table's column order breaks these indexes.
        ds.Tables("video").Rows(0).Item(1) = CStr(TxtVidTitle.Text)
        ds.Tables("video").Rows(0).Item(2) = CStr(TxtVidDescribe.Text)
        If TxtVidPeriod.Text = "" Then
            ds.Tables("video").Rows(0).Item(4) = 0
        Else
            ds.Tables("video").Rows(0).Item(4) = TxtVidPeriod.Text
        End If

        ds.Tables("video").Rows(0).Item(10) = txtStart.Text
        ds.Tables("video").Rows(0).Item(11) = txtEnd.Text

        ' The builder derives the UPDATE from the select and needs the table's key in it to find
        ' the row.
        Dim builder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(da)

        da.Update(ds, "video")

        If con.State = ConnectionState.Open Then
            con.Close()

        End If


    End Sub

    Private Sub AxWindowsMediaPlayer1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    ''' <summary>
    ''' First step of the two-step delete: this click only swaps Delete for Approve Delete.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        BtnDel.Visible = False
        BtnDelSure.Visible = True
        If aLang = "Heb" Then
            msgStr = "אשר למחיקת הקישור לקטע הוידאו"

        End If
        If aLang = "Eng" Then
            msgStr = "Approve to Delete Video Link"
        End If
        messageOnVid()
    End Sub
    ''' <summary>
    ''' Shows msgStr and starts a 1-second timer; TmrMessage_Tick blinks the text and clears it on
    ''' the eleventh tick, about 11 seconds later.
    ''' </summary>
    Private Sub messageOnVid()
        TmrMessage.Interval = 1000
        TmrMessage.Enabled = True
        snia = 0
        LblMessage.Text = msgStr
    End Sub
    ''' <summary>
    ''' Clears the message at once and stops the blink.
    ''' </summary>
    Private Sub tmrMessageStop()
        LblMessage.Text = ""
        snia = 0
        TmrMessage.Interval = 100
        TmrMessage.Enabled = False
    End Sub

    ''' <summary>
    ''' Deletes the record keyed by VidEditId, the id ShowVid stored from the clicked row.
    ''' </summary>
    Private Sub BtnDelSure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelSure.Click
        DelVid()
        ' The grid is bound to the "video" table, so reloading it drops the deleted row from the list.
        GetFamilyVideo()
        ' BtnDel reappears only on the next row click in Edit mode.
        BtnDelSure.Visible = False
        If aLang = "Heb" Then
            msgStr = "קטע הוידאו נמחק"

        End If
        If aLang = "Eng" Then
            msgStr = "Video Link as been Deleted"
        End If
        TlpVidEdit.Visible = False
        BtnSave.Visible = False
        messageOnVid()
        VidEdited = True
    End Sub
    ''' <summary>
    ''' Deletes the record with an OleDb command on the shared connection con.
    ''' </summary>
    Private Sub DelVid()
        If con.State = ConnectionState.Open Then con.Close()
        ' The connection string is set before the command uses con.
        con.ConnectionString = DbProvider & DbSource
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "DELETE FROM tbl_vid WHERE vidid=?"
        cmd.Parameters.AddWithValue("@vidid", VidEditId)
        ' Using disposes con at the end of the block; the connection string is set again after it
        ' so later Open calls on con still have one.
        Using con
            If con.State = ConnectionState.Closed Then con.Open()
            cmd.ExecuteNonQuery()
        End Using
        If con.State = ConnectionState.Open Then con.Close()
        con.ConnectionString = DbProvider & DbSource
    End Sub

    ''' <summary>
    ''' Odd ticks 1 to 9 paint the text red and even ticks 2 to 10 black; tick 11 stops the timer
    ''' and clears the text.
    ''' </summary>
    Private Sub TmrMessage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrMessage.Tick
        snia = snia + 1
        If snia >= 11 Then
            tmrMessageStop()

        End If
        LblMessage.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold)
        If snia = 1 Then
            LblMessage.ForeColor = Color.Red
        End If
        If snia = 2 Then
            LblMessage.ForeColor = Color.Black
        End If
        If snia = 3 Then
            LblMessage.ForeColor = Color.Red
        End If
        If snia = 4 Then
            LblMessage.ForeColor = Color.Black
        End If
        If snia = 5 Then
            LblMessage.ForeColor = Color.Red
        End If
        If snia = 6 Then
            LblMessage.ForeColor = Color.Black
        End If

        If snia = 7 Then
            LblMessage.ForeColor = Color.Red
        End If
        If snia = 8 Then
            LblMessage.ForeColor = Color.Black
        End If
        If snia = 9 Then
            LblMessage.ForeColor = Color.Red
        End If
        If snia = 10 Then
            LblMessage.ForeColor = Color.Black
        End If


    End Sub

	''' <summary>
	''' Stops any running message, then loads the clicked row into the edit panel.
	''' </summary>
	Private Sub dtg_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellClick
		tmrMessageStop()
		' A click on the column header gives row index -1 and is ignored.
		If e.RowIndex < 0 Then
			Exit Sub
		End If
		iVidEdit = e.RowIndex
		ShowVid()

		TlpVidEdit.Visible = True
		TlpVid.Visible = True
		TlpVidInfo.Visible = True
		' Delete is offered only for saved records, not for folder files.
		If VidStat = "Edit" Then
			BtnDel.Visible = True
		End If


	End Sub
    ''' <summary>
    ''' Fills the edit fields from row iVidEdit and loads its file into the player, or shows a
    ''' missing-file message.
    ''' </summary>
    Private Sub ShowVid()
        ' Fields are cleared first so nothing from the previous row is left when a cell is empty
        ' or the mode is Add.
        VidEditId = 0
        TxtVidTitle.Text = ""
        TxtVidDescribe.Text = ""
        TxtVidPeriod.Text = ""
        txtStart.Text = "0"
        txtEnd.Text = "0"
        lblDuration.Text = "0"
        lblCurrent.Text = "0"
        AxWindowsMediaPlayer1.URL = ""


        DorationSet = False
        LblVidNameText.ForeColor = Color.Black

        If VidStat = "Edit" Then

            ' Reads by column index from the layout built in showVidToEdit.
            VidEditId = dtg.Rows.Item(iVidEdit).Cells(0).Value
            LblVidNameText.Text = dtg.Rows.Item(iVidEdit).Cells(1).Value
            TxtVidTitle.Text = dtg.Rows.Item(iVidEdit).Cells(3).Value
            TxtVidDescribe.Text = dtg.Rows.Item(iVidEdit).Cells(4).Value
            TxtVidPeriod.Text = dtg.Rows.Item(iVidEdit).Cells(5).Value
            txtStart.Text = dtg.Rows.Item(iVidEdit).Cells(6).Value
            txtEnd.Text = dtg.Rows.Item(iVidEdit).Cells(7).Value
        End If
        If VidStat = "Add" Then
            ' In the file-list layout column 0 holds the file name.
            LblVidNameText.Text = dtg.Rows.Item(iVidEdit).Cells(0).Value
        End If

	
		' findIfFileExist reads this path and sets findIfFileExistBoolean, which tmrVideo_Tick
		' also reads.
		findIfFileExistStr = FBVidFolderLocation & "\" & LblVidNameText.Text
		findIfFileExist()
		If findIfFileExistBoolean Then
			AxWindowsMediaPlayer1.URL = findIfFileExistStr
			If VidStat = "Edit" Then
				' The player seeks to the saved start position; the text is converted to a number
				' of seconds.
				AxWindowsMediaPlayer1.Ctlcontrols.currentPosition() = txtStart.Text
			End If

		Else
			If aLang = "Heb" Then
				msgStr = "קטע הוידאו " & dtg.Rows.Item(iVidEdit).Cells(1).Value & " לא נמצא"
			End If
			If aLang = "Eng" Then
				msgStr = "Video Clip " & dtg.Rows.Item(iVidEdit).Cells(1).Value & " is Missing"
			End If
			messageOnVid()
			' The file-name label shows the message in red in place of the file name.
			LblVidNameText.Text = msgStr
			LblVidNameText.ForeColor = Color.Red
		End If

    End Sub

    Private Sub dtg_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellContentClick

    End Sub

    Private Sub AxWindowsMediaPlayer1_Enter_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxWindowsMediaPlayer1.Enter

    End Sub


    ''' <summary>
    ''' Any player state change starts the timer that tracks position and duration.
    ''' </summary>
    Private Sub AxWindowsMediaPlayer1_PlayStateChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxWindowsMediaPlayer1.PlayStateChange
        tmrVideo.Enabled = True
    End Sub


    ''' <summary>
    ''' Copies the player's position into lblCurrent and sets lblDuration once the clip reports a
    ''' length.
    ''' </summary>
    Private Sub tmrVideo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrVideo.Tick
		If findIfFileExistBoolean Then
			' The position is rounded to whole seconds: 12.6 shows as 13.
			lblCurrent.Text = Math.Round(AxWindowsMediaPlayer1.Ctlcontrols.currentPosition)
			' The duration is read only while the label still holds "0", as ShowVid leaves it for
			' each new clip.
			If Not DorationSet And lblDuration.Text = "0" Then
				Dim tempTime As Integer
				' The clip's length in whole seconds, so "03:25" gives 205 and "1:02:05" 3725.
				tempTime = Int(AxWindowsMediaPlayer1.Ctlcontrols.currentItem.duration)

				lblDuration.Text = tempTime
			End If
			' The player can report 0 before the clip has loaded, so the read is tried again on
			' later ticks until a nonzero value arrives.
			If lblDuration.Text = "0" Then
				DorationSet = False
			Else
				DorationSet = True
			End If
		End If

    End Sub

    ''' <summary>
    ''' Pauses and steps the player one second forward: "12" becomes 13 and the player seeks there.
    ''' </summary>
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        lblCurrent.Text = CDbl(lblCurrent.Text) + 1

        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition() = lblCurrent.Text
        BtnPrevious.Enabled = True
        ' The labels are compared as text; Next is disabled when the position reaches the
        ' whole-second duration.
        If lblCurrent.Text = lblDuration.Text Then
            BtnNext.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Pauses and steps one second back; Previous is disabled on reaching 0.
    ''' </summary>
    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        lblCurrent.Text = CDbl(lblCurrent.Text) - 1

        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition() = lblCurrent.Text
        BtnNext.Enabled = True
        If CDbl(lblCurrent.Text) = 0 Then
            BtnPrevious.Enabled = False
        End If
    End Sub

    Private Sub lblCurrent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    Private Sub TlpVidPosition_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpVidPosition.Paint

    End Sub

    Private Sub TxtVidTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtVidTitle.Click
        IsChanged()
    End Sub

    Private Sub TxtVidTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtVidTitle.TextChanged

    End Sub
    ''' <summary>
    ''' Save is shown by a click in any edit field; it is the only place that shows it after
    ''' loading.
    ''' </summary>
    Private Sub IsChanged()
        BtnSave.Visible = True
    End Sub
    Private Sub TxtVidDescribe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtVidDescribe.Click
        IsChanged()

    End Sub

    Private Sub TxtVidDescribe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtVidDescribe.TextChanged

    End Sub

    Private Sub TxtVidPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtVidPeriod.Click
        IsChanged()
    End Sub

    Private Sub TxtVidPeriod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtVidPeriod.TextChanged

    End Sub

    Private Sub txtEnd_ChangeUICues(ByVal sender As System.Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles txtEnd.ChangeUICues

    End Sub

    Private Sub txtEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnd.Click
        IsChanged()
    End Sub

    Private Sub txtEnd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnd.TextChanged

    End Sub

    Private Sub txtStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStart.Click
        IsChanged()
    End Sub

    Private Sub txtStart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStart.TextChanged

    End Sub

    ''' <summary>
    ''' Hides the edit panels, opens the video folder in Explorer and refreshes the file list
    ''' afterwards.
    ''' </summary>
    Private Sub BtnShowVidFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowVidFolder.Click
        BtnAddVid.Enabled = False
        TlpEditVid.Visible = False
        TlpVidEdit.Visible = False
        TlpDtg.Visible = False
        BtnEditVid.Enabled = False

        Dim explorer As New System.Diagnostics.Process()
        ' Setup process start information
        explorer.StartInfo.FileName = "explorer.exe"

        explorer.StartInfo.Arguments = ShellPath(FBVidFolderLocation)


        explorer.Start()

        If (explorer.HasExited = False) Then
            ' Waits for the Explorer process to exit, blocking this form meanwhile, so files
            ' copied in are listed by RefreshAddFiles.
            explorer.WaitForExit()
        End If

        RefreshAddFiles()
        ' Release resources associated with this process component
        explorer.Close()
        explorer.Dispose()
    End Sub

    Private Sub LblMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMessage.Click

    End Sub

    Private Sub frmEditVideo_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' A ColorSelectInt of 0 keeps the designer colours.
        If ColorSelectInt = 0 Then
            Exit Sub
        Else
            setColor()
        End If
    End Sub
    ''' <summary>
    ''' Paints three shades: ColorSelectIntHigh for the top panel, ColorSelectInt for the buttons
    ''' and ColorSelectIntLow for the lower panel, each a packed ARGB value.
    ''' </summary>
    Private Sub setColor()
        TlpTop.BackColor = Color.FromArgb(ColorSelectIntHigh)

        BtnHome.BackColor = Color.FromArgb(ColorSelectInt)

        BtnEditVid.BackColor = Color.FromArgb(ColorSelectInt)
        BtnAddVid.BackColor = Color.FromArgb(ColorSelectInt)
        BtnDel.BackColor = Color.FromArgb(ColorSelectInt)

        BtnDelSure.BackColor = Color.FromArgb(ColorSelectInt)
        BtnShowVidFolder.BackColor = Color.FromArgb(ColorSelectInt)

        BtnPrevious.BackColor = Color.FromArgb(ColorSelectInt)
        BtnNext.BackColor = Color.FromArgb(ColorSelectInt)

        BtnReset.BackColor = Color.FromArgb(ColorSelectInt)
        TlpUp.BackColor = Color.FromArgb(ColorSelectIntLow)

    End Sub
End Class
