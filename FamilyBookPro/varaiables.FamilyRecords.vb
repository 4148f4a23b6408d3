' Reads, checks, inserts, updates and deletes family records (tbl_fam), the child links that tie
' users to a family (tbl_child_fam), user rows (tbl_user) and pictures (tbl_pic). Values go in and
' out through module-level variables rather than parameters and return values. Every method shares
' one connection con, one DataSet ds, one adapter da and the sql string, so each query first
' clears ds and replaces da, and callers must copy results out of the globals before the next call
' reuses them. Saving a new family inserts the row, refreshes the family count stored encrypted in
' tbl_sys, reads back the new id and, when a grandchild side is being edited, links that id into
' the loaded family. Deletes run direct commands inside Using blocks and assign con's connection
' string again afterwards so later methods can reopen it.
Imports System
Imports System.Data
Imports OleDb
Imports [Microsoft].Office.Interop
Imports System.Security.Cryptography
Imports System.Management
Imports System.DateTime
Imports [Microsoft].Office.Interop.Excel
Partial Module varaiables

    ''' <summary>
    ''' Compares the cached family c_famId with the database. It sets c_FamCheckStatus to "NoFam"
    ''' when no tbl_fam row matches, and to "NameConflict" when the stored names, joined the way
    ''' they are displayed, differ from c_FamName. When the names match, the status keeps whatever
    ''' value it held before the call, so the caller must reset it beforehand.
    ''' </summary>
    Public Sub checkFamilyCache()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        ' Under OleDb the ? placeholder is bound by position; the "@famid" name passed to
        ' AddWithValue is only a label.
        sql = "SELECT * FROM tbl_fam where famid = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@famid", c_famId)
        da.Fill(ds, "familys")
        MaxRows = ds.Tables("familys").Rows.Count
        If (MaxRows = 0) Then
            c_FamCheckStatus = "NoFam"
        Else
            Dim luser As Integer = 0
            Dim strSoffix As String
            ' Column 16 picks the connector between the two parent names: "0" gives " ו" and
            ' anything else gives " and ", the same scheme UpdateFamilyInfo uses when it writes
            ' that column from m_strLang.
            If ds.Tables("familys").Rows(luser).Item(16).ToString = "0" Then
                strSoffix = " ו"
            Else
                strSoffix = " and "
            End If
            ' The expected name is column 2, the connector, column 3, a space, then column 1. For
            ' example "Dan", " and ", "Ruth" and "Levi" build "Dan and Ruth Levi", and any
            ' difference from c_FamName, including spacing, counts as a conflict.
            If (c_FamName <> ds.Tables("familys").Rows(luser).Item(2).ToString & strSoffix & ds.Tables("familys").Rows(luser).Item(3).ToString & " " & ds.Tables("familys").Rows(luser).Item(1).ToString) Then
                c_FamCheckStatus = "NameConflict"
            End If
        End If

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Loads family g_StrFamId into the g_Str name globals and g_strLang. When either grandchild
    ''' side is shown, it then fills one row of the g_StrUserG arrays with that family's children,
    ''' their names, converted dates and picture data. A matching tbl_fam row is required; with
    ''' none, Rows(0) throws.
    ''' </summary>
    Public Sub loadFamilyMainInfo()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_fam where famid = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@famid", g_StrFamId)
        da.Fill(ds, "familys")
        MaxRows = ds.Tables("familys").Rows.Count
        g_StrAbaName = ds.Tables("familys").Rows(0).Item(2).ToString()
        g_StrImaName = ds.Tables("familys").Rows(0).Item(3).ToString()
        g_StrFamName = ds.Tables("familys").Rows(0).Item(1).ToString()
        g_StrImaFamName = ds.Tables("familys").Rows(0).Item(4).ToString()
        If ds.Tables("familys").Rows(0).Item(16).ToString = "0" Then
            g_strLang = " ו"
        Else
            g_strLang = " and "
        End If
        If con.State = ConnectionState.Open Then
            con.Close()
        End If

        ' lgg selects the array row: a g_StrUserGrosaOrGrosa of 23 gives row 1, 24 gives row 2,
        ' and any other value writes to row 0.
        If ShowGarosChild Or ShowGrosaChild Then
            Dim userNum, lGaraMax As Integer
            Dim lgg As Integer = 0
            If g_StrUserGrosaOrGrosa = 23 Then lgg = 1
            If g_StrUserGrosaOrGrosa = 24 Then lgg = 2
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            ds.Clear()
            sql = "SELECT * FROM tbl_child_fam where famid = ?"
            da = New OleDbDataAdapter(sql, con)
            da.SelectCommand.Parameters.AddWithValue("@famid", g_StrFamId)
            da.Fill(ds, "childfamily")
            MaxRows = ds.Tables("childfamily").Rows.Count
            For userNum = 0 To MaxRows - 1
                ' Column 3 is compared as a number, so only links with a value below 21 are
                ' collected. lGaraMax starts at 0 and is incremented before each store, so ids
                ' land at positions 1 to lGaraMax. For example, rows with column 3 values 5, 25
                ' and 12 keep two children, at positions 1 and 2.
                If ds.Tables("childfamily").Rows(userNum).Item(3).ToString() < 21 Then
                    lGaraMax = lGaraMax + 1
                    g_StrUserGId(lgg, lGaraMax) = ds.Tables("childfamily").Rows(userNum).Item(2).ToString()
                End If
            Next
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            ' The count is saved per row so readers know how many entries of g_StrUserGId(lgg,
            ' ...) this load filled.
            g_StrUserGMax(lgg) = lGaraMax
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            ' Each collected user id must exist in tbl_user, because Rows(0) is read without a
            ' count check.
            For userNum = 1 To lGaraMax
                ds.Clear()
                sql = "SELECT * FROM tbl_user where userid = ?"
                da = New OleDbDataAdapter(sql, con)
                da.SelectCommand.Parameters.AddWithValue("@userid", g_StrUserGId(lgg, userNum))
                da.Fill(ds, "users")
                g_StrUserGName(lgg, userNum) = ds.Tables("users").Rows(0).Item(1).ToString()
                ' DateCulture works through shared variables. The raw date from tbl_user column 8
                ' goes into DateCultureStr, the call converts it, and the result is read from
                ' DateCultureStrDateStr, so these three steps must stay in this order.
                DateCultureStr = ds.Tables("users").Rows(0).Item(8).ToString()
                DateCulture()
                g_StrUserGDate(lgg, userNum) = DateCultureStrDateStr
                ' A converted date of 11/11/1111 is shown as an empty string.
                If (g_StrUserGDate(lgg, userNum) = "11/11/1111") Then g_StrUserGDate(lgg, userNum) = ""
            Next
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            For userNum = 1 To lGaraMax
                ds.Clear()
                sql = "SELECT * FROM tbl_pic where userid = ?"
                da = New OleDbDataAdapter(sql, con)
                da.SelectCommand.Parameters.AddWithValue("@userid", g_StrUserGId(lgg, userNum))
                da.Fill(ds, "pictures")
                MaxRows = ds.Tables("pictures").Rows.Count
                ' A user with no picture row gets "FBEmpty.jpg" and the size code "H"; when there
                ' are several rows, only the first is used.
                If MaxRows > 0 Then
                    g_StrUserGPicName(lgg, userNum) = ds.Tables("pictures").Rows(0).Item(1).ToString()
                    g_StrUserGPicSize(lgg, userNum) = ds.Tables("pictures").Rows(0).Item(3).ToString()
                Else
                    g_StrUserGPicName(lgg, userNum) = "FBEmpty.jpg"
                    g_StrUserGPicSize(lgg, userNum) = "H"
                End If
            Next
            If con.State = ConnectionState.Open Then
                con.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sets msgStr to "FamilyAlreadyExist" when any tbl_fam row has the same family, father and
    ''' mother names (columns 1, 2 and 3) as g_StrFamName, g_StrAbaName and g_StrImaName, and to an
    ''' empty string otherwise. Callers can test it before inserting a new family.
    ''' </summary>
    Public Sub loadAllFamilyMainInfo()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "familys")
        MaxRows = ds.Tables("familys").Rows.Count
        Dim luser As Integer
        ' If the loop ends without Exit For, luser equals MaxRows, and msgStr is cleared below.
        For luser = 0 To MaxRows - 1
            If g_StrAbaName = ds.Tables("familys").Rows(luser).Item(2).ToString And g_StrImaName = ds.Tables("familys").Rows(luser).Item(3).ToString And g_StrFamName = ds.Tables("familys").Rows(luser).Item(1).ToString Then
                msgStr = "FamilyAlreadyExist"
                Exit For
            End If
        Next
        If (luser >= MaxRows) Then
            msgStr = ""
        End If
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs the same duplicate check as loadAllFamilyMainInfo for an edit. A row whose column 0,
    ''' the value GetFamID reads as the family id, equals loadedFamId is skipped, so a family is not
    ''' reported as a duplicate of itself.
    ''' </summary>
    Public Sub loadAllFamilyMainInfoById()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "familys")
        MaxRows = ds.Tables("familys").Rows.Count
        Dim luser As Integer
        For luser = 0 To MaxRows - 1
            If g_StrAbaName = ds.Tables("familys").Rows(luser).Item(2).ToString And g_StrImaName = ds.Tables("familys").Rows(luser).Item(3).ToString And g_StrFamName = ds.Tables("familys").Rows(luser).Item(1).ToString AndAlso ds.Tables("familys").Rows(luser).Item(0).ToString <> loadedFamId Then
                msgStr = "FamilyAlreadyExist"
                Exit For
            End If
        Next
        If (luser >= MaxRows) Then
            msgStr = ""
        End If
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Inserts one tbl_fam row from the m_Str globals, then refreshes the stored family count and
    ''' reads the new id back into m_StrFamId. The insert must come first, because GetFamID takes
    ''' the highest famid as the row just added.
    ''' </summary>
    Public Sub SaveFamilyInfo()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        Dim cmd As OleDbCommand
        Dim sqlstring As String
        sqlstring = "select * from tbl_fam;"
        cmd = New OleDbCommand()
        With cmd
            .CommandType = CommandType.Text
            .Connection = con
            .CommandText = sqlstring
        End With
        da = New OleDbDataAdapter(cmd)
        da.SelectCommand = cmd
        Dim cb As OleDbCommandBuilder
        ' The command builder derives the INSERT statement from the SELECT text and must exist
        ' before da.Update is called.
        cb = New OleDbCommandBuilder(da)
        ' ds is not cleared here, so rows already in "familys" remain. Those rows and the filled
        ' ones are Unchanged, so Update sends only the row added below.
        da.Fill(ds, "familys") 'Execute the sql statement and fill the table
        Dim AddrowFam As DataRow
        AddrowFam = ds.Tables("familys").NewRow 'Now create the row
        ds.Tables("familys").Rows.Add(AddrowFam)
        AddrowFam.Item("FatherName") = m_StrAbaName
        AddrowFam.Item("MotherName") = m_StrImaName
        AddrowFam.Item("FamilyName") = m_StrFamName
        AddrowFam.Item("FamilyOldName") = m_StrImaFamName
        AddrowFam.Item("WedDate") = m_StrWedDate
        AddrowFam.Item("ChildNum") = m_StrChildNum
        AddrowFam.Item("abaGaros") = m_StrAbaGaros
        AddrowFam.Item("imaGrosa") = m_StrImaGrosa
        AddrowFam.Item("ShowBothFam") = m_StrShowBothFamName
        AddrowFam.Item("str2") = m_StrWedDateHeb
        If m_strLang = " ו" Then AddrowFam.Item("var1") = "0" Else AddrowFam.Item("var1") = "1"
        AddrowFam.Item("abaid") = "0"
        ' The imaid column receives the shown-children code rather than an id.
        AddrowFam.Item("imaid") = ShownChildrenCode()
        AddrowFam.Item("str1") = m_strParentDivorce
        AddrowFam.Item("str3") = m_strParentDivorceDate
        AddrowFam.Item("str4") = ""
        AddrowFam.Item("var2") = m_StrVar2
        ' Only "Non", "Father" and "Mother" set var3 (to "9", "1" and "2"); any other value leaves
        ' it unassigned in the new row.
        If m_StrParentOneSet = "Non" Then AddrowFam.Item("var3") = "9"
        If m_StrParentOneSet = "Father" Then AddrowFam.Item("var3") = "1"
        If m_StrParentOneSet = "Mother" Then AddrowFam.Item("var3") = "2"
        AddrowFam.Item("var4") = m_StrDSize
        da.Update(ds, "familys")
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        ' The count refresh reuses ds and da, which is why GetFamID disposes the adapter and
        ' clears ds before running its own query.
        UpdateFamiliesNumber()
        GetFamID()
    End Sub
    ''' <summary>
    ''' Rewrites the tbl_sys row whose column 1 is "LicenseEdit8". Column 3 is decrypted with
    ''' LicCrypkey, cut to its first 21 characters, extended with MaxFamilyRows as six digits and
    ''' encrypted again. For example, 42 families append "000042", which gives a 27-character plain
    ''' value when the prefix has 21 characters.
    ''' </summary>
    Private Sub WriteNumberOfFamiliesInKey()
        Dim c, mstr, newstr As String
        Dim luser As Integer
        With MaxFamilyRows
            ' Format pads the count to six digits; a count above 999999 produces more digits and a
            ' longer suffix.
            c = Format(MaxFamilyRows, "000000")
        End With
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_sys "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        MaxRows = ds.Tables("sys").Rows.Count
        For luser = 0 To MaxRows - 1
            If ds.Tables("sys").Rows(luser).Item(1).ToString() = "LicenseEdit8" Then
                mstr = ds.Tables("sys").Rows(luser).Item(3)
                mstr = Crypto.Decrypt(mstr, LicCrypkey)
                ' Mid keeps at most 21 characters, so any count written earlier is dropped before
                ' the new one is appended.
                mstr = Mid(mstr, 1, 21)
                newstr = mstr & c
                ds.Tables("sys").Rows(luser).Item(3) = Crypto.Encrypt(newstr, LicCrypkey)
                Dim cmd As OleDbCommandBuilder
                ' The builder is created after the change but before Update, which is all Update
                ' needs to generate its UPDATE statement.
                cmd = New OleDbCommandBuilder(da)
                da.Update(ds, "sys")
            End If
        Next
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reads the count suffix back. The decrypted "LicenseEdit8" value from position 22 onward is
    ''' the six-digit part that WriteNumberOfFamiliesInKey appended. When more than one family
    ''' exists, it is compared with the current MaxFamilyRows formatted the same way.
    ''' </summary>
    Public Sub CheckNumberOfFamiliesInKey()
        Dim luser As Integer
        Dim c, oldstr As String
        With MaxFamilyRows
            c = Format(MaxFamilyRows, "000000")
        End With
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_sys "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        MaxRows = ds.Tables("sys").Rows.Count
        For luser = 0 To MaxRows - 1
            If ds.Tables("sys").Rows(luser).Item(1).ToString() = "LicenseEdit8" Then
                oldstr = ds.Tables("sys").Rows(luser).Item(3)
                oldstr = Crypto.Decrypt(oldstr, LicCrypkey)
                oldstr = Mid(oldstr, 22)
                If MaxFamilyRows > 1 And oldstr <> c Then
                End If
            End If
        Next
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reads the row with the highest famid and stores its column 0 in m_StrFamId; with an empty
    ''' tbl_fam, Rows(0) throws. When FamUserNumEdit is above 22, the new id is then linked into the
    ''' loaded family through updateFamilyGaros.
    ''' </summary>
    Private Sub GetFamID()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ' Clear previous data and dispose the existing data adapter
        ds.Clear()
        da.Dispose()
        sql = "SELECT TOP 1 * FROM tbl_fam ORDER BY famid DESC"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "familys")
        m_StrFamId = ds.Tables("familys").Rows(0).Item(0).ToString()
        If FamUserNumEdit > 22 Then
            ' updateFamilyGaros closes con when it finishes, so the close check below then finds
            ' the connection already closed.
            updateFamilyGaros()
        End If
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Stores m_StrFamId in family loadedFamId: in column 9 when FamUserNumEdit is 23 and in column
    ''' 10 when it is 24, the same columns UpdateFamilyInfo fills from m_StrAbaGaros and
    ''' m_StrImaGrosa. Any other value leaves the row unchanged. The row must exist, because Rows(0)
    ''' is read.
    ''' </summary>
    Public Sub updateFamilyGaros()
        If Con.State = ConnectionState.Closed Then
            Con.Open()
        End If
        ds.Clear()
        Sql = "SELECT * FROM tbl_fam where famid = ?"
        Da = New OleDbDataAdapter(sql, con)
        Da.SelectCommand.Parameters.AddWithValue("@famid", loadedFamId)
        Da.Fill(ds, "familys")
        If FamUserNumEdit = 23 Then
            ds.Tables("familys").Rows(0).Item(9) = m_StrFamId
        End If
        If FamUserNumEdit = 24 Then
            ds.Tables("familys").Rows(0).Item(10) = m_StrFamId
        End If

        Dim f_cmd As OleDbCommandBuilder
        f_cmd = New OleDbCommandBuilder(da)
        da.Update(ds, "familys")
        If Con.State = ConnectionState.Open Then
            Con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Column 8 of tbl_fam: which grandchild sides are shown, 0 none, 1 garos only, 2 grosa only,
    ''' 3 both.
    ''' </summary>
    Private Function ShownChildrenCode() As Integer
        If ShowGarosChild And ShowGrosaChild Then Return 3
        If ShowGarosChild Then Return 1
        If ShowGrosaChild Then Return 2
        Return 0
    End Function

    ''' <summary>
    ''' Overwrites tbl_fam row m_StrFamId with the current m_Str globals, leaving columns 0 and 15
    ''' untouched. The row must exist, since Rows(0) is written without a count check.
    ''' </summary>
    Public Sub UpdateFamilyInfo()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_fam where famid = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@famid", m_StrFamId)
        da.Fill(ds, "familys")
        ds.Tables("familys").Rows(0).Item(2) = m_StrAbaName
        ds.Tables("familys").Rows(0).Item(3) = m_StrImaName
        ds.Tables("familys").Rows(0).Item(1) = m_StrFamName
        ds.Tables("familys").Rows(0).Item(4) = m_StrImaFamName
        ds.Tables("familys").Rows(0).Item(5) = m_StrWedDate
        ds.Tables("familys").Rows(0).Item(6) = m_StrChildNum
        ' An empty m_StrWedDateHebNum is replaced by 0 so the column receives a number. The global
        ' itself changes too, so later readers see 0.
        If m_StrWedDateHebNum = "" Then m_StrWedDateHebNum = 0
        ds.Tables("familys").Rows(0).Item(7) = m_StrWedDateHebNum
        ds.Tables("familys").Rows(0).Item(9) = m_StrAbaGaros
        ds.Tables("familys").Rows(0).Item(10) = m_StrImaGrosa
        ds.Tables("familys").Rows(0).Item(11) = m_StrShowBothFamName
        ds.Tables("familys").Rows(0).Item(13) = m_StrWedDateHeb
        ds.Tables("familys").Rows(0).Item(12) = m_strParentDivorce
        ds.Tables("familys").Rows(0).Item(14) = m_strParentDivorceDate
        ds.Tables("familys").Rows(0).Item(8) = ShownChildrenCode()

        If m_strLang = " ו" Then ds.Tables("familys").Rows(0).Item(16) = "0" Else ds.Tables("familys").Rows(0).Item(16) = "1"
        ds.Tables("familys").Rows(0).Item(17) = m_StrVar2
        ' As in SaveFamilyInfo, only three values are mapped; any other m_StrParentOneSet keeps
        ' the value already stored in column 18.
        If m_StrParentOneSet = "Non" Then ds.Tables("familys").Rows(0).Item(18) = "9"
        If m_StrParentOneSet = "Father" Then ds.Tables("familys").Rows(0).Item(18) = "1"
        If m_StrParentOneSet = "Mother" Then ds.Tables("familys").Rows(0).Item(18) = "2"
        ds.Tables("familys").Rows(0).Item(19) = m_StrDSize
        Dim cmd As OleDbCommandBuilder
        cmd = New OleDbCommandBuilder(da)
        da.Update(ds, "familys")
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub


    ''' <summary>
    ''' Deletes every tbl_pic row of m_StrUserId. con is closed first because its ConnectionString
    ''' cannot be changed while the connection is open.
    ''' </summary>
    Public Sub DeleteUserPic()
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        con.ConnectionString = DbProvider & DbSource
        Dim cmd As OleDbCommand
        cmd = New OleDbCommand()
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "DELETE FROM tbl_pic WHERE userid=?"
        cmd.Parameters.AddWithValue("@userid", m_StrUserId)
        ' End Using disposes the shared con, which clears its connection string. The string is
        ' assigned again at the end so the next method can reopen con.
        Using con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()
        End Using
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        con.ConnectionString = DbProvider & DbSource
    End Sub

    ''' <summary>
    ''' Deletes tbl_fam row m_StrFamId, then refreshes the stored family count. The family's
    ''' tbl_child_fam links are removed separately, by DeleteFamilyUsers.
    ''' </summary>
    Public Sub DeleteFamily()
        con.ConnectionString = DbProvider & DbSource
        Dim cmd As OleDbCommand
        cmd = New OleDbCommand()
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "DELETE FROM tbl_fam WHERE famid=?"
        cmd.Parameters.AddWithValue("@famid", m_StrFamId)
        Using con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()
        End Using
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        con.ConnectionString = DbProvider & DbSource
        If con.State = ConnectionState.Open Then con.Close()
        UpdateFamiliesNumber()
    End Sub


    Public Sub UpdateFamiliesNumber()
        CheckNumberOfFamilies()
        WriteNumberOfFamiliesInKey()
    End Sub
    ''' <summary>
    ''' Deletes every tbl_child_fam link whose famid is m_StrFamId; the tbl_user and tbl_pic rows of
    ''' those users stay in place.
    ''' </summary>
    Public Sub DeleteFamilyUsers()
        con.ConnectionString = DbProvider & DbSource
        Dim cmd As OleDbCommand
        cmd = New OleDbCommand()
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "DELETE FROM tbl_child_fam WHERE famid=?"
        cmd.Parameters.AddWithValue("@famid", m_StrFamId)
        Using con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()
        End Using
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        con.ConnectionString = DbProvider & DbSource
    End Sub

    ''' <summary>
    ''' Removes one child link, identified by m_StrFamId and m_StrKidNum. The child's pictures are
    ''' deleted first, then the link row itself.
    ''' </summary>
    Public Sub DeleteFamilyUsersByFamAndNum()

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        ' Parameters are positional, so famid must be added before cnumber to match the order of
        ' the two placeholders.
        sql = "SELECT * FROM tbl_child_fam WHERE famid=? and cnumber = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@famid", m_StrFamId)
        da.SelectCommand.Parameters.AddWithValue("@cnumber", m_StrKidNum)
        Da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count
        ' The user id must be read before the tbl_child_fam row is deleted below. When no row
        ' matches, m_StrUserId keeps whatever value it already held, and the picture delete is
        ' skipped.
        If MaxRows <> 0 Then m_StrUserId = ds.Tables("childfamily").Rows(0).Item(2)
        If con.State = ConnectionState.Open Then
            con.Close()
        End If

        'delete  pic
        con.ConnectionString = DbProvider & DbSource
        Dim cmd As OleDbCommand
        cmd = New OleDbCommand()
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "DELETE FROM tbl_pic WHERE userid=?"
        cmd.Parameters.AddWithValue("@userid", m_StrUserId)
        Using con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            If MaxRows <> 0 Then cmd.ExecuteNonQuery()
        End Using
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        con.ConnectionString = DbProvider & DbSource

        'child fam  Delete childfam record 
        con.ConnectionString = DbProvider & DbSource
        ' cmd is reused after its connection was disposed; con has just been given its connection
        ' string again, so it can reopen.
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "DELETE FROM tbl_child_fam WHERE famid=? and cnumber = ?"
        ' Without this Clear, the earlier @userid parameter would stay first and be bound to the
        ' famid placeholder.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@famid", m_StrFamId)
        cmd.Parameters.AddWithValue("@cnumber", m_StrKidNum)
        Using con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()
        End Using
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        con.ConnectionString = DbProvider & DbSource

    End Sub

    ''' <summary>
    ''' Deletes tbl_user row m_StrUserId; that user's links and pictures are removed by other
    ''' methods in this module.
    ''' </summary>
    Public Sub DeleteUsers()
        con.ConnectionString = DbProvider & DbSource
        Dim cmd As OleDbCommand
        cmd = New OleDbCommand()
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "DELETE FROM tbl_user WHERE userid=?"
        cmd.Parameters.AddWithValue("@userid", m_StrUserId)
        Using con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()
        End Using
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        con.ConnectionString = DbProvider & DbSource
    End Sub
    ''' <summary>
    ''' Writes the family name into column 4 and m_StrImaName and m_StrAbaName into columns 6 and 7
    ''' of tbl_user row u_StrUserId. updateUserParentsNameIma differs only in writing the family
    ''' name to column 5. The row must exist.
    ''' </summary>
    Public Sub updateUserParentsName()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_user where userid = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@userid", u_StrUserId)
        da.Fill(ds, "users")
        ds.Tables("users").Rows(0).Item(4) = m_StrFamName
        ds.Tables("users").Rows(0).Item(6) = m_StrImaName
        ds.Tables("users").Rows(0).Item(7) = m_StrAbaName
        Dim cmd As OleDbCommandBuilder
        cmd = New OleDbCommandBuilder(da)
        da.Update(ds, "users")
        If con.State = ConnectionState.Open Then
            con.Close()
        End If

    End Sub
    Public Sub updateUserParentsNameIma()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_user where userid = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@userid", u_StrUserId)
        da.Fill(ds, "users")
        ds.Tables("users").Rows(0).Item(5) = m_StrFamName
        ds.Tables("users").Rows(0).Item(6) = m_StrImaName
        ds.Tables("users").Rows(0).Item(7) = m_StrAbaName
        Dim cmd As OleDbCommandBuilder
        cmd = New OleDbCommandBuilder(da)
        da.Update(ds, "users")
        If con.State = ConnectionState.Open Then
            con.Close()
        End If

    End Sub

    ''' <summary>
    ''' Writes m_strUserName, m_StrFamName and m_StrImaFamName to columns 1, 4 and 5 of user
    ''' u_StrUserId. Unlike updateParentsDate, this method has no count check, so a missing row
    ''' makes Rows(0) throw.
    ''' </summary>
    Public Sub updateParentsName()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_user where userid = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@userid", u_StrUserId)
        da.Fill(ds, "users")
        ds.Tables("users").Rows(0).Item(1) = m_strUserName
        ds.Tables("users").Rows(0).Item(4) = m_StrFamName
        ds.Tables("users").Rows(0).Item(5) = m_StrImaFamName
        Dim cmd As OleDbCommandBuilder
        cmd = New OleDbCommandBuilder(da)
        da.Update(ds, "users")
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub
    ''' <summary>
    ''' Stores DateCultureStrDate in column 8, the column loadFamilyMainInfo later converts with
    ''' DateCulture, and replaces the first character of column 22 with u_StrDSizeS. A missing user
    ''' closes con and returns without writing.
    ''' </summary>
    Public Sub updateParentsDate()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_user where userid = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@userid", u_StrUserId)
        da.Fill(ds, "users")
        MaxRows = ds.Tables("users").Rows.Count
        If MaxRows = 0 Then 'input if empty table
            If con.State = ConnectionState.Open Then con.Close()
            Exit Sub
        End If
        ds.Tables("users").Rows(0).Item(8) = DateCultureStrDate
        ' Mid keeps only characters 2 to 4. With u_StrDSizeS "W", "H123" becomes "W123", and
        ' "H12345" also becomes "W123".
        ds.Tables("users").Rows(0).Item(22) = u_StrDSizeS & Mid(ds.Tables("users").Rows(0).Item(22), 2, 3)
        Dim cmd As OleDbCommandBuilder
        cmd = New OleDbCommandBuilder(da)
        da.Update(ds, "users")
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Loads the tbl_child_fam rows matching u_StrUserId and u_StrUserNum into m_StrUsersId (column
    ''' 2) and m_StrUsersLoadFamId (column 4). Both arrays are indexed by column 3 converted to a
    ''' number, so that value must lie within the bounds of both.
    ''' </summary>
    Public Sub GetFamilyUserIdByUserIdAndChildNum()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam where userid = ? and cnumber = ?"
        da = New OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@userid", u_StrUserId)
        da.SelectCommand.Parameters.AddWithValue("@cnumber", u_StrUserNum)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count
        Dim myR As DataRow
        If MaxRows > 0 Then myR = ds.Tables("childfamily").Rows(0)
        Dim userNum As Integer
        For userNum = 0 To MaxRows - 1
            m_StrUsersId(ds.Tables("childfamily").Rows(userNum).Item(3).ToString()) = ds.Tables("childfamily").Rows(userNum).Item(2).ToString()
            m_StrUsersLoadFamId(ds.Tables("childfamily").Rows(userNum).Item(3).ToString()) = ds.Tables("childfamily").Rows(userNum).Item(4).ToString()
        Next
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub
    ''' <summary>
    ''' Inserts one tbl_child_fam link from f_StrFamId, f_StrUserId, f_StrUserNum and
    ''' f_strLoadUserFamid, with str1 to str4 empty and var1 to var4 set to "0". As in
    ''' SaveFamilyInfo, ds is not cleared, and Update sends only the added row.
    ''' </summary>
    Public Sub SaveFamilyUsersId()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        Dim cmd As OleDbCommand
        Dim sqlstring As String
        sqlstring = "SELECT * FROM tbl_child_fam"
        cmd = New OleDbCommand()
        With cmd
            .CommandType = CommandType.Text
            .Connection = con
            .CommandText = sqlstring
        End With
        da = New OleDbDataAdapter(cmd)
        da.SelectCommand = cmd
        Dim cb As OleDbCommandBuilder
        cb = New OleDbCommandBuilder(da)
        da.Fill(ds, "childfamily")
        Dim AddrowFam As DataRow
        AddrowFam = ds.Tables("childfamily").NewRow 'Now create the row
        ds.Tables("childfamily").Rows.Add(AddrowFam)
        AddrowFam.Item("famid") = f_StrFamId
        AddrowFam.Item("userid") = f_StrUserId
        AddrowFam.Item("cnumber") = f_StrUserNum
        AddrowFam.Item("loadcfamid") = f_strLoadUserFamid
        AddrowFam.Item("str1") = ""
        AddrowFam.Item("str2") = ""
        AddrowFam.Item("str3") = ""
        AddrowFam.Item("str4") = ""
        AddrowFam.Item("var1") = "0"
        AddrowFam.Item("var2") = "0"
        AddrowFam.Item("var3") = "0"
        AddrowFam.Item("var4") = "0"
        da.Update(ds, "childfamily")
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

End Module
