' Reads and rewrites family links and pictures in an OleDb database through module-wide state.
' Most routines open the shared con if needed, clear the shared ds, fill a named table through a
' fresh da, edit the rows in memory, and let an OleDbCommandBuilder generate the write-back that
' da.Update runs. Records in tbl_child_fam tie a user to a family in a numbered slot.
' GetFamilyUsersId turns those records into the slot-indexed arrays m_StrUsersId and
' m_StrUsersLoadFamId, which getFamilyUsersDetails and GetFamilyUsersPictures then walk. Inputs
' and outputs travel through module variables rather than parameters, and because ds, da, sql and
' MaxRows are shared, each call overwrites what the previous one left there.
Imports OleDb

Partial Module varaiables


    '**************address details****************
    '**************address details****************

    '***newfam***
    '***new fam***

    '***new fam2***
    '***new fam2***


    Public Sub UpdateFamilyUsersId()
        ' Sets the linked-family column (column 4) of the user's record in slot f_StrUserNum to
        ' f_strLoadUserFamid. Rows(0) needs the query to match at least one row, and only that
        ' first row is changed.
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam where userid = " & f_StrUserId & " and  cnumber = " & f_StrUserNum

        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        ds.Tables("childfamily").Rows(0).Item(4) = f_strLoadUserFamid

        ' Creating the builder on da is what gives da.Update its generated UPDATE command. The
        ' builder derives that command from the SELECT, so the table needs a primary key among the
        ' selected columns.
        Dim comdbuilder5 As New OleDbCommandBuilder(da)
        da.Update(ds, "childfamily")
        If con.State = ConnectionState.Open Then con.Close()

    End Sub
    Public Sub DelFamilyLink()
        ' For slots below 23, the linked family is cleared on every tbl_child_fam row of the user.
        ' Slots 23 and 24 clear only the rows pointing at that slot's loaded family and then mark
        ' the family record itself.
        If FamUserNumEdit < 23 Then

            If con.State = ConnectionState.Closed Then con.Open()
            ds.Clear()
            sql = "SELECT * FROM tbl_child_fam where userid = " & f_StrUserId
            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "childfamily")
            MaxRows = ds.Tables("childfamily").Rows.Count
            ' Each pass calls Update, which writes every row changed so far, so after the loop
            ' each row's column 4 holds "0".
            For i As Integer = 0 To MaxRows - 1
                ds.Tables("childfamily").Rows(i).Item(4) = "0"
                Dim comdbuilder4 As New OleDbCommandBuilder(da)
                da.Update(ds, "childfamily")
            Next
            If con.State = ConnectionState.Open Then con.Close()
        End If
        If FamUserNumEdit > 22 Then
            If con.State = ConnectionState.Closed Then con.Open()
            ds.Clear()
            sql = "SELECT * FROM tbl_child_fam where userid = " & f_StrUserId & " and  famid = " & m_StrUsersLoadFamId(FamUserNumEdit)

            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "childfamily")
            MaxRows = ds.Tables("childfamily").Rows.Count

            Dim fambre As Integer
            ' fambre keeps column 4 of the last row before that column is cleared, so the tbl_fam
            ' lookup below finds the family that was linked. With no matching rows, fambre stays 0
            ' and the lookup uses famid = 0.
            For i As Integer = 0 To MaxRows - 1
                fambre = ds.Tables("childfamily").Rows(i).Item(4)
                ds.Tables("childfamily").Rows(i).Item(4) = "0"
                Dim comdbuilder3 As New OleDbCommandBuilder(da)
                da.Update(ds, "childfamily")
            Next
            If con.State = ConnectionState.Open Then con.Close()

            If con.State = ConnectionState.Closed Then con.Open()
            ds.Clear()
            sql = "SELECT * FROM tbl_fam where famid = " & fambre
            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "family")
            MaxRows = ds.Tables("family").Rows.Count
            For i As Integer = 0 To MaxRows - 1
                ' Slot 23 writes -1 into column 9 of that family and slot 24 writes it into column
                ' 10. Any other slot above 22 changes nothing here but still calls Update.
                If FamUserNumEdit = 23 Then ds.Tables("family").Rows(i).Item(9) = "-1"
                If FamUserNumEdit = 24 Then ds.Tables("family").Rows(i).Item(10) = "-1"
                Dim comdbuilder2 As New OleDbCommandBuilder(da)
                da.Update(ds, "family")
            Next

            If con.State = ConnectionState.Open Then con.Close()
        End If
    End Sub

    Public Sub CopyDelFamilyLinkUser()

        ' Appends one tbl_user row built from the u_ fields. The builder made from the SELECT *
        ' supplies the INSERT that da.Update runs, and Fill opens and closes con itself when it
        ' finds con closed.
        Dim query As String = "select * from tbl_user;"
        Dim oleCmd As New OleDbCommand()
        With oleCmd
            .CommandType = CommandType.Text
            .Connection = con
            .CommandText = query
        End With
        da = New OleDbDataAdapter(oleCmd)
        da.SelectCommand = oleCmd
        Dim sqlCmdBuilder As New OleDbCommandBuilder(da)
        da.Fill(ds, "users")

        Dim myNewRow As Data.DataRow
        myNewRow = ds.Tables("users").NewRow()
        ds.Tables("users").Rows.Add(myNewRow)

        myNewRow("UserBName") = u_StrFName
        myNewRow("userBFam") = u_StrBfamName
        myNewRow("benbat") = u_StrMin
        ' DateCulture reads DateCultureStr and leaves its result in DateCultureStrDate, so each
        ' date is converted and stored before the next one is loaded into the shared input.
        DateCultureStr = u_StrBurnD
        DateCulture()
        myNewRow("userDate") = DateCultureStrDate
        myNewRow("userOName") = u_StrOName
        myNewRow("userMName") = u_StrMName
        DateCultureStr = u_StrBritD
        DateCulture()
        myNewRow("userBritD") = DateCultureStrDate
        DateCultureStr = u_StrBarD
        DateCulture()
        myNewRow("userbarD") = DateCultureStrDate
        DateCultureStr = u_StrEend
        DateCulture()
        myNewRow("userEdate") = DateCultureStrDate
        myNewRow("userEdateHeb") = u_StrEndHebD
        myNewRow("userBurndateHeb") = u_StrBurnHebD
        myNewRow("userInfo1") = u_strUserInfo1
        myNewRow("str1") = u_StrAddress
        myNewRow("str2") = u_StrPhone
        myNewRow("str3") = u_StrEmail
        myNewRow("str4") = u_str4
        ' The four var columns of a new user start as "0".
        myNewRow("var1") = "0"
        myNewRow("var2") = "0"
        myNewRow("var3") = "0"
        myNewRow("var4") = "0"
        myNewRow("userInfo2") = u_strUserInfo2
        myNewRow("userInfo3") = u_strUserInfo3
        da.Update(ds, "users")


        If con.State = ConnectionState.Open Then con.Close()

        ' GetUserID runs only after the new row is saved and con is closed.
        GetUserID()

    End Sub
    Public Sub AddDelFamilyLinkUser()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam where userid = " & f_StrUserId & " and  cnumber = " & f_StrUserNum
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        ' Points the slot record (f_StrUserId, f_StrUserNum) at user u_StrUserId by overwriting
        ' its user column, column 2. Only the first matching row is changed.
        ds.Tables("childfamily").Rows(0).Item(2) = u_StrUserId

        Dim comdbuilder5 As New OleDbCommandBuilder(da)
        da.Update(ds, "childfamily")
        If con.State = ConnectionState.Open Then con.Close()

    End Sub
    Public Sub GetFamilyUsersId()

        ' Slots 21 to 24 are zeroed first because the query fills them only when such records
        ' exist, and slots 23 and 24 may be set again below.
        m_StrUsersId(21) = 0
        m_StrUsersId(22) = 0
        m_StrUsersId(23) = 0
        m_StrUsersId(24) = 0
        If con.State = ConnectionState.Open Then con.Close()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()

        sql = "SELECT * FROM tbl_child_fam where famid = " & m_StrFamId

        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        ' MaxRows keeps this record count after the method returns. getFamilyUsersDetails and
        ' GetFamilyUsersPictures size their first pass from it.
        MaxRows = ds.Tables("childfamily").Rows.Count

        For i As Integer = 0 To MaxRows - 1
            ' Column 3 holds the slot number and becomes the array index. A record with cnumber 21
            ' therefore puts its user (column 2) into m_StrUsersId(21) and its linked family
            ' (column 4) into m_StrUsersLoadFamId(21). If two records share a slot, the later one
            ' wins.
            m_StrUsersId(ds.Tables("childfamily").Rows(i).Item(3).ToString) = ds.Tables("childfamily").Rows(i).Item(2).ToString
            m_StrUsersLoadFamId(ds.Tables("childfamily").Rows(i).Item(3).ToString) = ds.Tables("childfamily").Rows(i).Item(4).ToString

        Next
        If con.State = ConnectionState.Open Then con.Close()


        ' A positive m_StrAbaGaros makes slot 23 a copy of slot 21's user with that family loaded
        ' and m_StrUsersMin set to 1. Slot 24 is built the same way from slot 22 and
        ' m_StrImaGrosa, with 0.
        If m_StrAbaGaros > 0 Then
            m_StrUsersLoadFamId(23) = m_StrAbaGaros
            m_StrUsersId(23) = m_StrUsersId(21)
            m_StrUsersMin(23) = 1
        End If

        If m_StrImaGrosa > 0 Then
            m_StrUsersLoadFamId(24) = m_StrImaGrosa
            m_StrUsersId(24) = m_StrUsersId(22)
            m_StrUsersMin(24) = 0
        End If

    End Sub
    Public Sub getFamilyUsersDetails()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        ' Reads name, min, dates and Hebrew dates from tbl_user for each occupied slot in two
        ' passes: first slots 1 to lu2, then slots 21 and 22. A MaxRows of 2 skips straight to the
        ' second pass.
        If MaxRows = 2 Then GoTo line999


        Dim lu1 As Integer

        Dim lu2 As Integer

        lu1 = 1

        ' With MaxRows 5, the first pass covers slots 1 to 4 when m_StrParentOneSet is Father or
        ' Mother, and slots 1 to 3 otherwise.
        If m_StrParentOneSet = "Father" Or m_StrParentOneSet = "Mother" Then
            lu2 = MaxRows - 1
        Else
            lu2 = MaxRows - 2
        End If
line998:
        For i As Integer = lu1 To lu2
            ds.Clear()
            ' Empty slots (user id 0) are skipped. Each filled slot expects a tbl_user row, since
            ' Rows(0) is read.
            If m_StrUsersId(i) = 0 Then GoTo line1000

            sql = "SELECT * FROM tbl_user where userid = " & m_StrUsersId(i)

            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "users")

            m_StrUsersName(i) = ds.Tables("users").Rows(0).Item(1).ToString
            m_StrUsersMin(i) = ds.Tables("users").Rows(0).Item(13).ToString

            ' Column 22 carries per-date length codes: its first character applies to the date in
            ' column 8, and its fourth to the end date in column 11.
            m_StrUsersDateLong(i) = Mid$(ds.Tables("users").Rows(0).Item(22).ToString, 1, 1)

            m_StrUsersDate(i) = ds.Tables("users").Rows(0).Item(8)
            ' 11/11/1111 is the stored no-date value and shows as an empty string. It is the same
            ' value SaveDragedPic writes for an invalid picture date.
            If m_StrUsersDate(i) = "11/11/1111" Then
                m_StrUsersDateStr(i) = ""
            Else
                DateCultureStr = ds.Tables("users").Rows(0).Item(8).ToString
                DateCulture()
                m_StrUsersDateStr(i) = DateCultureStrDateStr
                ' Code 4 keeps characters 7 to 10 and code 6 keeps characters 4 to 10 of the
                ' converted text, so converted text shaped like 25/03/1950 gives 1950 and 03/1950.
                ' Any other code keeps the full text.
                If m_StrUsersDateLong(i) = "4" Then
                    m_StrUsersDateStr(i) = Mid$(m_StrUsersDateStr(i), 7, 4)
                End If
                If m_StrUsersDateLong(i) = "6" Then
                    m_StrUsersDateStr(i) = Mid$(m_StrUsersDateStr(i), 4, 7)
                End If
            End If


            m_StrUsersEDateLong(i) = Mid$(ds.Tables("users").Rows(0).Item(22).ToString, 4, 1)

            m_StrUsersEDate(i) = ds.Tables("users").Rows(0).Item(11)
            If m_StrUsersEDate(i) = "11/11/1111" Then
                m_StrUsersEDateStr(i) = ""
            Else
                DateCultureStr = ds.Tables("users").Rows(0).Item(11).ToString
                DateCulture()
                m_StrUsersEDateStr(i) = DateCultureStrDateStr
                If m_StrUsersEDateLong(i) = "4" Then
                    m_StrUsersEDateStr(i) = Mid$(m_StrUsersEDateStr(i), 7, 4)
                End If
                If m_StrUsersEDateLong(i) = "6" Then
                    m_StrUsersEDateStr(i) = Mid$(m_StrUsersEDateStr(i), 4, 7)
                End If
            End If

            m_StrUsersHebDate(i) = ds.Tables("users").Rows(0).Item(14).ToString
            m_StrUsersHebEDate(i) = ds.Tables("users").Rows(0).Item(12).ToString
line1000:
        Next
        ' After the first pass lu2 is not 22, so control jumps back with slots 21 and 22. After
        ' that second pass lu2 is 22, and the method closes the connection.
        If lu2 = 22 Then GoTo line2000
line999:
        lu1 = 21
        lu2 = 22
        GoTo line998

line2000:
        If con.State = ConnectionState.Open Then con.Close()

    End Sub
    Public Sub DelUserLinked()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        ' Removes the tbl_user row of u_StrUserId. The DELETE text runs as the adapter's select
        ' command when Fill executes it.
        sql = "delete * FROM tbl_user where userid = " & u_StrUserId

        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "users")

        Dim comdbuilder4 As New OleDbCommandBuilder(da)
        da.Update(ds, "users")
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    Public Sub GetUserIdAfterDelLinkedUser()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()

        ' Reads the user now in slot m_StrChildNum of family m_StrFamId into m_StrUserId. At least
        ' one matching row must exist.
        sql = "SELECT * FROM tbl_child_fam where famid = " & m_StrFamId & " and  cnumber = " & m_StrChildNum

        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        m_StrUserId = ds.Tables("childfamily").Rows(0).Item(2)

        If con.State = ConnectionState.Open Then con.Close()

    End Sub
    Public Sub SetUserIdAfterDelLinkedUser()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        ' Moves the first tbl_child_fam row of u_StrUserId over to user m_StrUserId and family
        ' m_StrFamId, values that GetUserIdAfterDelLinkedUser and GetFamIdofUser set.
        sql = "SELECT * FROM tbl_child_fam where userid = " & u_StrUserId

        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        ds.Tables("childfamily").Rows(0).Item(2) = m_StrUserId
        ds.Tables("childfamily").Rows(0).Item(4) = m_StrFamId

        Dim comdbuilder5 As New OleDbCommandBuilder(da)
        da.Update(ds, "childfamily")
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    Public Sub SetUserIdAfterDelLinkedUser2()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        ' Links the slot m_StrChildNum record of m_StrUserId to family f_StrFamId through column
        ' 4.
        sql = "SELECT * FROM tbl_child_fam where userid = " & m_StrUserId & " and  cnumber = " & m_StrChildNum

        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        ds.Tables("childfamily").Rows(0).Item(4) = f_StrFamId

        Dim comdbuilder5 As New OleDbCommandBuilder(da)
        da.Update(ds, "childfamily")
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    Public Sub GetFamIdofUser()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()

        ' Slots below 20 are checked first. A cnumber of exactly 20 matches neither this query nor
        ' the one below.
        sql = "SELECT * FROM tbl_child_fam where userid = " & m_StrUserId & " and  cnumber < " & 20

        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        Dim i = ds.Tables("childfamily").Rows.Count
        ' Column 1 of the first row is taken as the family id, or 0 when the user has no such
        ' slot.
        Dim iFamId As Integer = If(i > 0, ds.Tables("childfamily").Rows(0).Item(1), 0)

        ds.Clear()

        sql = "SELECT * FROM tbl_child_fam where userid = " & m_StrUserId & " and  cnumber > " & 20

        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        Dim n = ds.Tables("childfamily").Rows.Count

        For i6 As Integer = 1 To n

            ' When the first slot-above-20 row has "1" in column 9, its column 1 becomes
            ' m_StrFamId at once and the choice below is skipped. That jump also passes over the
            ' close call.
            If ds.Tables("childfamily").Rows(0).Item(9).ToString = "1" Then
                m_StrFamId = ds.Tables("childfamily").Rows(0).Item(1)
                GoTo line1
            End If
        Next
        If con.State = ConnectionState.Open Then con.Close()

        ' The first branch takes the family of the first slot-below-20 row, the second the
        ' slot-above-20 rows now in ds. When both counts are 0, m_StrFamId is left unchanged.
        If i > 0 Then
            m_StrFamId = iFamId
        ElseIf n > 0 Then
            m_StrFamId = ds.Tables("childfamily").Rows(0).Item(1)
        End If
line1:
    End Sub
    Public Sub SetUserIdAfterDelLinkedUserByUserId()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()

        ' Does the same single-row update as UpdateFamilyUsersId, but the linked family written to
        ' column 4 comes from S_StrFamId.
        sql = "SELECT * FROM tbl_child_fam where userid = " & f_StrUserId & " and  cnumber = " & f_StrUserNum

        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        ds.Tables("childfamily").Rows(0).Item(4) = S_StrFamId

        Dim comdbuilder5 As New OleDbCommandBuilder(da)
        da.Update(ds, "childfamily")
        If con.State = ConnectionState.Open Then con.Close()

    End Sub
    Public Sub findIfPicExist()

        ' A missing file swaps findIfPicExistStr for the placeholder FBEmpty.jpg in the default
        ' folder, so callers read the variable back after the call.
        If System.IO.File.Exists(findIfPicExistStr) Then


        Else
            findIfPicExistStr = FBPicDefFolderLocation & "\FBEmpty.jpg"
        End If

    End Sub
    Public Sub findIfIconExist()


        ' Reports through findIfIconExistBoolean rather than a return value. findIfFileExist below
        ' does the same with its own pair of variables.
        If System.IO.File.Exists(findIfIconExistStr) Then
            findIfIconExistBoolean = True
        Else
            findIfIconExistBoolean = False
        End If
    End Sub
    ''' <summary>
    ''' Puts the icon file on the control's background and disposes the image it replaces, which
    ''' would otherwise keep its file locked.
    ''' </summary>
    Public Sub SetBackgroundIcon(ByVal ctl As Control, ByVal iconPath As String)
        Dim oldImage As Image = ctl.BackgroundImage
        ' The old image is disposed only after the new one is assigned, so if Image.FromFile
        ' throws, the control keeps its current background.
        ctl.BackgroundImage = Image.FromFile(iconPath)
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Public Sub findIfFileExist()


        If System.IO.File.Exists(findIfFileExistStr) Then
            findIfFileExistBoolean = True
        Else
            findIfFileExistBoolean = False


        End If
    End Sub
    Public Sub GetFamilyUsersPictures()

        If con.State = ConnectionState.Closed Then con.Open()

        Dim lu1 As Integer

        Dim lu2 As Integer

        lu1 = 1

        ' Uses the same two-pass slot ranges as getFamilyUsersDetails. MaxRows must still hold the
        ' GetFamilyUsersId count on entry, because this method overwrites it with picture counts.
        If m_StrParentOneSet = "Father" Or m_StrParentOneSet = "Mother" Then
            lu2 = MaxRows - 1
        Else
            lu2 = MaxRows - 2
        End If
line2001:

        For I2 As Integer = lu1 To lu2

            ' Each visited slot starts with the placeholder FBEmpty.jpg and size H, which are kept
            ' when the user has no usable picture.
            m_StrUsersPicDefName(I2) = "FBEmpty.jpg"
            m_StrUsersPicDefsize(I2) = "H"


            ds.Clear()
            If m_StrUsersId(I2) = 0 Then GoTo line1002

            sql = "SELECT * FROM tbl_pic where userid = " & m_StrUsersId(I2)

            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "pictures")

            ' m_StrUserMaxPic holds the user's total picture count before the default-picture
            ' search narrows the rows.
            m_StrUserMaxPic(I2) = ds.Tables("pictures").Rows.Count

            ds.Clear()

            sql = "SELECT * FROM tbl_pic where userid = " & m_StrUsersId(I2) & " And defpic = 1 "

            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "pictures")

            MaxRows = ds.Tables("pictures").Rows.Count

            ' Pictures flagged defpic = 1 are searched first. When none are flagged, all of the
            ' user's pictures are searched.
            If MaxRows = 0 Then
                ds.Clear()
                sql = "SELECT * FROM tbl_pic where userid = " & m_StrUsersId(I2)
                da = New OleDbDataAdapter(sql, con)
                da.Fill(ds, "pictures")
                MaxRows = ds.Tables("pictures").Rows.Count
            End If

            If MaxRows = 0 Then
                m_StrUsersPicDefName(I2) = "FBEmpty.jpg"
                m_StrUsersPicDefsize(I2) = "H"
            Else

                For i3 As Integer = 0 To MaxRows - 1

                    ' The first row of size H whose file exists in FBPicFolderLocation wins. Its
                    ' id goes to p_StrPicDefId, and SetNewDefPic runs before the next slot.
                    If ds.Tables("pictures").Rows(i3).Item(3).ToString = "H" Then

                        If System.IO.File.Exists(FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(i3).Item(1).ToString) Then



                            m_StrUsersPicDefName(I2) = ds.Tables("pictures").Rows(i3).Item(1).ToString
                            m_StrUsersPicDefsize(I2) = ds.Tables("pictures").Rows(i3).Item(3).ToString

                            p_StrPicDefId = ds.Tables("pictures").Rows(i3).Item(0).ToString


                            SetNewDefPic()

                            GoTo line1002

                        End If
                    End If
                Next

                ' With no existing H file, all pictures are read again and the first one whose
                ' file exists is taken in any size, without calling SetNewDefPic. If no file
                ' exists, the placeholder set at the top stays.
                ds.Clear()

                sql = "SELECT * FROM tbl_pic where userid = " & m_StrUsersId(I2)

                da = New OleDbDataAdapter(sql, con)
                da.Fill(ds, "pictures")

                MaxRows = ds.Tables("pictures").Rows.Count


                For i32 As Integer = 0 To MaxRows - 1

                    If System.IO.File.Exists(FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(i32).Item(1).ToString) Then


                        m_StrUsersPicDefName(I2) = ds.Tables("pictures").Rows(i32).Item(1).ToString
                        m_StrUsersPicDefsize(I2) = ds.Tables("pictures").Rows(i32).Item(3).ToString
                        GoTo line1002
                    End If
                Next

            End If
line1002:
        Next


        ' Switches passes the same way as getFamilyUsersDetails: the first pass ends by rerunning
        ' the loop for slots 21 and 22.
        If lu2 = 22 Then GoTo line2002
        lu1 = 21
        lu2 = 22
        GoTo line2001
line2002:

        If con.State = ConnectionState.Open Then con.Close()


    End Sub
    Public Sub SaveDragedPic()


        ' Appends one tbl_pic row from the p_ fields. The builder supplies the INSERT, and Fill
        ' opens con itself when it is closed.
        Dim query As String = "select * from tbl_pic;"
        Dim oleCmd As New OleDbCommand()
        With oleCmd
            .CommandType = CommandType.Text
            .Connection = con
            .CommandText = query
        End With
        da = New OleDbDataAdapter(oleCmd)
        da.SelectCommand = oleCmd
        Dim sqlCmdBuilder As New OleDbCommandBuilder(da)
        da.Fill(ds, "pictures")


        Dim myNewRow As Data.DataRow
        myNewRow = ds.Tables("pictures").NewRow()
        ds.Tables("pictures").Rows.Add(myNewRow)

        myNewRow("picname") = p_StrPicName
        myNewRow("realpicname") = p_StrPicRealName
        myNewRow("picsize") = p_StrPicSize
        myNewRow("famid") = p_StrPicToFam
        myNewRow("userid") = p_StrPicToUser
        myNewRow("ZogId") = p_StrPicToZog
        myNewRow("defPic") = p_StrPicDef
        myNewRow("pictitle") = p_StrPicTitle
        myNewRow("picdescribe") = p_StrPicDescribe
        DateCultureStr = p_StrPicDate
        DateCulture()
        ' The value tested and stored is DateCultureStr as DateCulture leaves it. Anything that is
        ' not a date is saved as 11/11/1111, the no-date value.
        If IsDate(DateCultureStr) Then
            myNewRow("picdate") = DateCultureStr
        Else
            myNewRow("picdate") = "11/11/1111"
        End If

        myNewRow("picperiod") = p_StrPicPeriod
        myNewRow("userage") = p_StrPicAge
        myNewRow("NumOfPic") = "0"
        myNewRow("shrink") = "0"
        myNewRow("str1") = p_StrDSize
        myNewRow("str2") = ""
        myNewRow("str3") = ""
        myNewRow("str4") = ""
        ' A category of -1 is stored as 0, and the same holds for all three categories.
        If p_StrPicCategory1 = -1 Then
            myNewRow("var1") = 0
        Else
            myNewRow("var1") = p_StrPicCategory1
        End If
        If p_StrPicCategory2 = -1 Then
            myNewRow("var2") = 0
        Else
            myNewRow("var2") = p_StrPicCategory2
        End If
        If p_StrPicCategory3 = -1 Then
            myNewRow("var3") = 0
        Else
            myNewRow("var3") = p_StrPicCategory3
        End If
        myNewRow("var4") = "0"


        da.Update(ds, "pictures")
        If con.State = ConnectionState.Open Then con.Close()


    End Sub
    Public Sub RemoveDefPic()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        ' The query comes from sqlStr, set by the caller. Column 7 of every returned tbl_pic row
        ' is set to "0", and sqlStr is emptied afterwards, so each call needs a new query.
        sql = sqlStr
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "pictures")

        MaxRows = ds.Tables("pictures").Rows.Count
        For i As Integer = 0 To MaxRows - 1
            ds.Tables("pictures").Rows(i).Item(7) = "0"
            Dim comdbuilder5 As New OleDbCommandBuilder(da)
            da.Update(ds, "pictures")
        Next

        sqlStr = ""
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    Public Sub DelPic()

        ' OleDbConnection lets its ConnectionString change only while closed, which is why the
        ' connection is closed before the string is reset.
        If con.State = ConnectionState.Open Then con.Close()
        con.ConnectionString = DbProvider & DbSource
        Dim comm As New OleDbCommand
        comm.Connection = con
        comm.CommandType = CommandType.Text
        ' Deletes the tbl_pic rows whose picid is p_StrPicId with a direct command instead of the
        ' fill-and-update pattern.
        comm.CommandText = "DELETE FROM tbl_pic WHERE picid=" & p_StrPicId
        Using (con)

            If con.State = ConnectionState.Closed Then con.Open()

            comm.ExecuteNonQuery()

        End Using
        If con.State = ConnectionState.Open Then con.Close()

        ' con was disposed when Using ended. Assigning the connection string again lets the
        ' module's other methods reopen the same object.
        con.ConnectionString = DbProvider & DbSource

    End Sub
End Module
