' Reads and writes the picture, family-history and video tables, and prepares picture files on
' disk. All of it goes through the module's shared connection con, adapter da, data set ds and sql
' string. Most database methods open con if it is closed, clear ds, fill a named table from a
' SELECT built from a global id, and close con at the end. The editing methods change cells by
' column index and let an OleDbCommandBuilder derive the commands that da.Update runs. Inputs and
' results travel in module-level variables rather than parameters, and GetUserPictures must fill
' the c_pic_ arrays before copyUserPic inserts them.
Imports System.Drawing
Imports System.Drawing.Imaging

Imports OleDb

Partial Module varaiables

    ''' <summary>
    ''' Returns True when the file exists and Image.FromFile can load it. For a missing file the
    ''' function reaches End Function without a Return, so it yields the Boolean default, False.
    ''' </summary>
    Public Function IsValidImage(ByVal filename As String) As Boolean
        If IO.File.Exists(filename) Then
            Try
                Dim img As System.Drawing.Image
                ' GDI+ reports a file whose format it cannot decode as an OutOfMemoryException, so
                ' that exception returns False; any other exception goes to the caller.
                img = System.Drawing.Image.FromFile(filename)
            Catch exc As OutOfMemoryException
                Return False
            End Try
            Return True
        End If
    End Function

    ''' <summary>
    ''' Writes the edited fields of the tbl_pic row whose picid is p_StrPicId. Column 7 is always
    ''' overwritten with p_StrPicDef. Every other field is written only when its p_Lock flag is
    ''' True, so unflagged fields keep their stored values. The SELECT must return a row, because
    ''' Rows(0) is read without a check.
    ''' </summary>
    Public Sub UpdateEditPicInfo()

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        'set the sql string
        ' retrieve the records from database
        ds.Clear()

        sql = "SELECT * FROM tbl_pic where picid = " & p_StrPicId

        da = New OleDbDataAdapter(sql, con)
        ' fill the dataset
        da.Fill(ds, "pictures")

        ds.Tables("pictures").Rows(0).Item(7) = p_StrPicDef

        If p_LockTitle = True Then
            ds.Tables("pictures").Rows(0).Item(8) = p_StrPicTitle
        End If

        If p_LockDescribe = True Then
            ds.Tables("pictures").Rows(0).Item(9) = p_StrPicDescribe
        End If

        If p_LockDate = True Then
            ds.Tables("pictures").Rows(0).Item(10) = p_StrPicDate
            ' An empty size is stored as "0", and only when the date is being written.
            If p_StrDSize = "" Then
                p_StrDSize = "0"
            End If
            ds.Tables("pictures").Rows(0).Item(15) = p_StrDSize
        End If

        If p_LockPeriod = True Then
            ds.Tables("pictures").Rows(0).Item(11) = p_StrPicPeriod
        End If

        If p_LockAge = True Then
            If p_StrPicAge = "" Then
                p_StrPicAge = "0"
            End If
            ds.Tables("pictures").Rows(0).Item(12) = p_StrPicAge
        End If
        If p_LockSubject1 = True Then
            ' A category of -1 is stored as 0; any other value is stored as given. The same rule
            ' holds for all three subjects.
            If p_StrPicCategory1 = -1 Then
                ds.Tables("pictures").Rows(0).Item(19) = 0
            Else
                ds.Tables("pictures").Rows(0).Item(19) = p_StrPicCategory1
            End If
        End If

        If p_LockSubject2 = True Then
            If p_StrPicCategory2 = -1 Then
                ds.Tables("pictures").Rows(0).Item(20) = 0
            Else
                ds.Tables("pictures").Rows(0).Item(20) = p_StrPicCategory2
            End If
        End If

        If p_LockSubject3 = True Then
            If p_StrPicCategory3 = -1 Then
                ds.Tables("pictures").Rows(0).Item(21) = 0
            Else
                ds.Tables("pictures").Rows(0).Item(21) = p_StrPicCategory3
            End If
        End If

        ' The builder attaches itself to da and supplies the UPDATE that da.Update runs, derived
        ' from the SELECT above. It has to exist before Update is called.
        Dim cb As New OleDbCommandBuilder(da)
        da.Update(ds, "pictures")


        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Copies the picture at p_StrPicFullPath, scaled to 1024x768 or 768x1024, into a target folder
    ''' under the name p_StrPicName. A file that is not an image, or is larger than 6000 KB, is not
    ''' copied: PicCountDragPic is decreased by one and p_StrPicFullPath is left empty.
    ''' </summary>
    Public Sub ResizeAndSavePic()
        Dim objNewPic As System.Drawing.Bitmap
        Dim strNewPicPath As String

        Dim strPicSize As String
        Dim strfileext As String
        Dim objFile2 As System.IO.FileInfo

        Dim strRealFileName As String


        Dim lngth As Integer
        ' The path must contain a folder separator ("\" on Windows). With none, lngth is 0 and
        ' Mid is given a length of -1, which throws before any check runs.
        lngth = InStrRev(p_StrPicFullPath, IO.Path.DirectorySeparatorChar)
        ' PicExplorePath receives the folder part without the trailing separator; for example,
        ' C:\a\b.jpg gives C:\a.
        PicExplorePath = Mid(p_StrPicFullPath, 1, lngth - 1)
        Dim ext As String

        'chec the size of image
        If IsValidImage(p_StrPicFullPath) Then
            objFile2 = My.Computer.FileSystem.GetFileInfo(p_StrPicFullPath)
            ' The size is kept in KB as text, and the comparison below converts it back to a
            ' number. A file of 7,000,000 bytes gives about 6835.9 and is rejected.
            strPicSize = CStr(objFile2.Length / 1024)

            If Not (strPicSize > 6000) Then
                GoTo L0
            End If
        End If
        ' This is reached for a missing or invalid file and for one over the limit.
        PicCountDragPic = PicCountDragPic - 1
        GoTo L2
L0:
        Dim picWidth As Integer
        Dim picHigh As Integer
        Dim imag As Image
        imag = Image.FromFile(p_StrPicFullPath)
        ' A picture wider than tall becomes landscape "L" at 1024x768; a square or taller one
        ' becomes "H" at 768x1024. The source is stretched to fill the whole target, so its aspect
        ' ratio is not kept.
        If imag.Width > imag.Height Then
            p_StrPicSize = "L"
            picWidth = 1024
            picHigh = 768
        Else
            p_StrPicSize = "H"
            picWidth = 768
            picHigh = 1024
        End If
        ' From here on, any runtime error jumps to L2 and clears p_StrPicFullPath. Errors raised
        ' earlier, such as from Image.FromFile above, are not routed there.
        On Error GoTo L2
        objNewPic = New Bitmap(picWidth, picHigh)
        Using ImageWorker As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(objNewPic)
            ImageWorker.DrawImage(Bitmap.FromFile(p_StrPicFullPath), 0, 0, objNewPic.Width, objNewPic.Height)
        End Using

        strRealFileName = FileIO.FileSystem.GetFileInfo(p_StrPicFullPath).Name
        strfileext = FileIO.FileSystem.GetFileInfo(p_StrPicFullPath).Extension


        ' FormFocusAddPics picks the target. The two named values write into the FBData folder and
        ' record the name in picStart or picStartDeploy; anything else writes into the picture
        ' album folder.
        If FormFocusAddPics = "SavefrmTopAddPicHomePage" Then
            strNewPicPath = FBFileLocation & "\FBData\" & p_StrPicName
            picStart = p_StrPicName
        ElseIf FormFocusAddPics = "SavefrmTopAddPicDeploy" Then
            strNewPicPath = FBFileLocation & "\FBData\" & p_StrPicName
            picStartDeploy = p_StrPicName
        Else
            strNewPicPath = FBPicFolderLocation & "\" & p_StrPicName
        End If

        ' The original file name, extension included, is kept in p_StrPicRealName, while the copy
        ' on disk is named p_StrPicName.
        p_StrPicRealName = strRealFileName
        ext = LCase(strfileext)
        ' Bitmap.Save does not map "\" to the system's separator as the file calls do under Mono.
        strNewPicPath = strNewPicPath.Replace("\", IO.Path.DirectorySeparatorChar)

        ' All four accepted extensions are written in JPEG format. For any other extension no file
        ' is written, and the method still exits through Exit Sub.
        If ext = ".jpg" Or ext = ".jpeg" Then
            objNewPic.Save(strNewPicPath, System.Drawing.Imaging.ImageFormat.Jpeg)

        ElseIf ext = ".png" Then
            objNewPic.Save(strNewPicPath, System.Drawing.Imaging.ImageFormat.Jpeg)

        ElseIf ext = ".gif" Then
            objNewPic.Save(strNewPicPath, System.Drawing.Imaging.ImageFormat.Jpeg)

        ElseIf ext = ".bmp" Then
            objNewPic.Save(strNewPicPath, System.Drawing.Imaging.ImageFormat.Jpeg)

        End If
        Exit Sub

L2:
        p_StrPicFullPath = ""
    End Sub

    ''' <summary>
    ''' Moves every picture of user m_StrUserId to u_StrUserId by writing column 5, and sets column
    ''' 7 to "0" on each of them. With no matching rows the loop does not run and nothing is
    ''' written.
    ''' </summary>
    Public Sub SetPictoOneUser()

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        'set the sql string
        ' retrieve the records from database
        ds.Clear()

        sql = "SELECT * FROM tbl_pic where userid = " & m_StrUserId

        da = New OleDbDataAdapter(sql, con)
        ' fill the dataset
        da.Fill(ds, "pictures")

        MaxRows = ds.Tables("pictures").Rows.Count
        For i As Integer = 0 To MaxRows - 1
            ds.Tables("pictures").Rows(i).Item(5) = u_StrUserId
            ds.Tables("pictures").Rows(i).Item(7) = "0"
            ' Update runs on each pass. Rows already sent are accepted and not written again, so
            ' the end result matches a single update after the loop.
            Dim cb As New OleDbCommandBuilder(da)
            da.Update(ds, "pictures")
        Next i

        If con.State = ConnectionState.Open Then
            con.Close()
        End If

    End Sub

    ''' <summary>
    ''' Sets column 7 to "1" on the picture p_StrPicDefId. The connection is closed and then opened
    ''' again, so the method always starts with a freshly opened con. Other pictures are not changed
    ''' here.
    ''' </summary>
    Public Sub SetNewDefPic()

        If con.State = ConnectionState.Open Then
            con.Close()
        End If

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        'set the sql string
        ' retrieve the records from database
        ds.Clear()

        sql = "SELECT * FROM tbl_pic where picid = " & p_StrPicDefId

        da = New OleDbDataAdapter(sql, con)
        ' fill the dataset
        da.Fill(ds, "pictures")


        ds.Tables("pictures").Rows(0).Item(7) = "1"
        Dim cb As New OleDbCommandBuilder(da)
        da.Update(ds, "pictures")

        If con.State = ConnectionState.Open Then
            con.Close()
        End If

    End Sub

    ''' <summary>
    ''' Copies the pictures of f_StrUserId into the c_pic_ arrays from index 0, with c_pic_NumMax as
    ''' their count, for copyUserPic to insert later. The arrays must have room for the user's
    ''' picture count. Null cells become empty strings through ToString.
    ''' </summary>
    Public Sub GetUserPictures()

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        'set the sql string
        ' retrieve the records from database
        ds.Clear()

        sql = "SELECT * FROM tbl_pic where userid = " & f_StrUserId

        da = New OleDbDataAdapter(sql, con)
        ' fill the dataset
        da.Fill(ds, "pictures")

        c_pic_NumMax = ds.Tables("pictures").Rows.Count
        For c_pic_Num As Integer = 0 To c_pic_NumMax - 1

            c_pic_Name(c_pic_Num) = ds.Tables("pictures").Rows(c_pic_Num).Item(1).ToString
            c_pic_RealName(c_pic_Num) = ds.Tables("pictures").Rows(c_pic_Num).Item(2).ToString
            c_pic_Size(c_pic_Num) = ds.Tables("pictures").Rows(c_pic_Num).Item(3).ToString
            c_pic_Def(c_pic_Num) = ds.Tables("pictures").Rows(c_pic_Num).Item(7).ToString
            c_pic_Title(c_pic_Num) = ds.Tables("pictures").Rows(c_pic_Num).Item(8).ToString
            c_pic_Describe(c_pic_Num) = ds.Tables("pictures").Rows(c_pic_Num).Item(9).ToString
            c_pic_Date(c_pic_Num) = ds.Tables("pictures").Rows(c_pic_Num).Item(10).ToString
            c_pic_Period(c_pic_Num) = ds.Tables("pictures").Rows(c_pic_Num).Item(11).ToString
            c_pic_Age(c_pic_Num) = ds.Tables("pictures").Rows(c_pic_Num).Item(12).ToString
        Next c_pic_Num


        If con.State = ConnectionState.Open Then
            con.Close()
        End If

    End Sub

    ''' <summary>
    ''' Inserts a copy of each picture gathered by GetUserPictures as a new tbl_pic row owned by
    ''' u_StrUserId, with famid and ZogId set to "0". This method neither opens con nor clears ds.
    ''' Fill and Update open a closed connection themselves and leave it closed again.
    ''' </summary>
    Public Sub copyUserPic()

        ' get datable
        Dim sqlstr As String = "select * from tbl_pic;"
        Dim cmd As New OleDbCommand
        With cmd
            .CommandType = CommandType.Text
            .Connection = con
            .CommandText = sqlstr
        End With
        da = New OleDbDataAdapter(cmd)
        da.SelectCommand = cmd
        Dim cb As New OleDbCommandBuilder(da)
        ' The whole table is loaded, which gives NewRow the table's columns. The rows loaded here
        ' stay unchanged, so da.Update does not write them back.
        da.Fill(ds, "pictures")


        Dim r As DataRow
        For c_pic_Num As Integer = 0 To c_pic_NumMax - 1
            r = ds.Tables("pictures").NewRow
            ds.Tables("pictures").Rows.Add(r)
            r.Item("picname") = c_pic_Name(c_pic_Num)
            r.Item("realpicname") = c_pic_RealName(c_pic_Num)
            r.Item("picsize") = c_pic_Size(c_pic_Num)
            r.Item("famid") = "0"
            r.Item("userid") = u_StrUserId
            r.Item("ZogId") = "0"
            r.Item("defPic") = c_pic_Def(c_pic_Num)
            r.Item("pictitle") = c_pic_Title(c_pic_Num)
            r.Item("picdescribe") = c_pic_Describe(c_pic_Num)
            ' The stored date string is passed to DateCulture through DateCultureStr, and the row
            ' takes DateCultureStrDate once that call returns.
            DateCultureStr = c_pic_Date(c_pic_Num)
            DateCulture()
            r.Item("picdate") = DateCultureStrDate
            r.Item("picperiod") = c_pic_Period(c_pic_Num)

            ' An empty age becomes "0", in the array entry as well as in the new row.
            If c_pic_Age(c_pic_Num) = "" Then
                c_pic_Age(c_pic_Num) = "0"
            End If

            r.Item("userage") = c_pic_Age(c_pic_Num)
            r.Item("NumOfPic") = "0"
            r.Item("shrink") = "0"
            r.Item("str1") = ""
            r.Item("str2") = ""
            r.Item("str3") = ""
            r.Item("str4") = ""
            r.Item("var1") = "0"
            r.Item("var2") = "0"
            r.Item("var3") = "0"
            r.Item("var4") = "0"

            ' Each pass inserts the one row added in that pass.
            da.Update(ds, "pictures")
        Next


        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    Public Sub AcceptKey()
        If PublicKey <> 8 Then
            If PublicKey > 65 Or PublicKey < 90 Then
            ElseIf PublicKey > 96 Or PublicKey < 122 Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears checkString when it is numeric; for example, "12" becomes "" while "ab" or "a1"
    ''' stays.
    ''' </summary>
    Public Sub checkLettersOnly()
        If IsNumeric(checkString) = True Then
            checkString = ""
        End If
    End Sub

    ''' <summary>
    ''' Keeps checkString only when it is numeric and at most 20. For example, "abc" becomes "",
    ''' "25" becomes "0" (the number 0 stored as text), and "7" stays.
    ''' </summary>
    Public Sub checkNumbersOnly()
        If IsNumeric(checkString) = False Then
            checkString = ""
        End If
        ' AndAlso makes sure CDbl only sees text that passed the numeric check.
        If checkString <> "" AndAlso CDbl(checkString) > 20 Then
            checkString = 0
        End If
    End Sub

    ''' <summary>
    ''' Builds the slideshow list in p_strfamilyPicName, p_strfamilyPicSize and p_strfamilyPicTitle,
    ''' numbered from 1 up to p_StrFamilyPicturesMax. The family's own pictures come first. When
    ''' ShowUserPicInFam is "True", each member's pictures follow, then the pictures whose zogid is
    ''' m_StrFamId. Each block is appended after the current count, and rows whose file is missing
    ''' from the album folder are left out.
    ''' </summary>
    Public Sub loadFamilyPictures()

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ' retrieve the records from database
        ds.Clear()

        sql = "SELECT * FROM tbl_pic where famid = " & m_StrFamId

        da = New OleDbDataAdapter(sql, con)

        ' fill the dataset
        da.Fill(ds, "pictures")
        p_StrFamilyPicturesMax = ds.Tables("pictures").Rows.Count

        Dim j As Integer
        Dim p_StrFamilyPicturesMax_CurrentUser As Integer
        Dim p_StrFamilyPicturesMax_CurrentZog As Integer

        Dim i As Integer
        For i = 0 To p_StrFamilyPicturesMax - 1
            Dim strPicFullPath As String
            strPicFullPath = FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(i).Item(1).ToString


            ' Rows whose file is missing from the album folder are counted in j and taken off the
            ' total; the pictures found are stored without gaps from 1, as the slideshow list
            ' numbers them.
            If System.IO.File.Exists(strPicFullPath) = True Then
                p_strfamilyPicName(i - j + 1) = ds.Tables("pictures").Rows(i).Item(1).ToString
                p_strfamilyPicSize(i - j + 1) = ds.Tables("pictures").Rows(i).Item(3).ToString
                p_strfamilyPicTitle(i - j + 1) = ds.Tables("pictures").Rows(i).Item(8).ToString

            Else
                j = j + 1
            End If
        Next i

        ' With 4 rows and one file missing, entries 1 to 3 are filled and the count becomes 3.
        p_StrFamilyPicturesMax = p_StrFamilyPicturesMax - j

        If con.State = ConnectionState.Open Then
            con.Close()
        End If

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ' The comparison is with the text "True"; any other value stops the list after the family
        ' pictures.
        If ShowUserPicInFam = "True" Then
            Dim strCurrentUsers As Integer
            Dim firstUser As Integer = 1
            Dim lastUser As Integer = m_StrChildNum
            ' The For first visits m_StrUsersId indexes 1 to m_StrChildNum, then runs once more
            ' over 21 and 22. After a For ends, its counter is lastUser + 1, so the Do stops after
            ' that second pass, when the counter is 23. It also stops after the first pass when
            ' m_StrChildNum is 21 or more. With m_StrChildNum = 4, the indexes visited are 1 to 4,
            ' then 21 and 22.
            Do
                For strCurrentUsers = firstUser To lastUser
                    ' A member id of 0 is skipped without a query.
                    Dim CurrentUsersId As Integer = m_StrUsersId(strCurrentUsers)

                    ' retrieve the records from database
                    If CurrentUsersId <> 0 Then

                        ds.Clear()

                        sql = "SELECT * FROM tbl_pic where  userid = " & CurrentUsersId

                        Dim strMaxRows As Integer
                        da = New OleDbDataAdapter(sql, con)
                        ' fill the dataset
                        da.Fill(ds, "pictures")

                        strMaxRows = ds.Tables("pictures").Rows.Count
                        ' j restarts for each member, because it now counts only that member's
                        ' missing files.
                        j = 0

                        For i = 0 To strMaxRows - 1

                            Dim strPicFullPath As String
                            strPicFullPath = FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(i).Item(1).ToString

                            If System.IO.File.Exists(strPicFullPath) = True Then
                                ' Entries are placed after the current count. With a count of 5
                                ' and three rows where the second file is missing, the first row
                                ' goes to 6, the missing one raises j to 1, and the third goes to
                                ' 5+2-1+1 = 7.
                                p_StrFamilyPicturesMax_CurrentUser = p_StrFamilyPicturesMax + i - j + 1
                                p_strfamilyPicName(p_StrFamilyPicturesMax_CurrentUser) = ds.Tables("pictures").Rows(i).Item(1).ToString
                                p_strfamilyPicSize(p_StrFamilyPicturesMax_CurrentUser) = ds.Tables("pictures").Rows(i).Item(3).ToString
                                p_strfamilyPicTitle(p_StrFamilyPicturesMax_CurrentUser) = ds.Tables("pictures").Rows(i).Item(8).ToString

                            Else
                                j = j + 1
                            End If
                        Next i
                        ' In that example the count becomes 5+3-1 = 7, so the next member or the
                        ' zog block starts at 8.
                        p_StrFamilyPicturesMax = p_StrFamilyPicturesMax + strMaxRows - j

                    End If

                Next strCurrentUsers
                If strCurrentUsers > 21 Then
                    Exit Do
                End If
                firstUser = 21
                lastUser = 22
            Loop

            If con.State = ConnectionState.Open AndAlso con.State = ConnectionState.Open Then
                con.Close()
            End If
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            'set the sql string
            ' retrieve the records from database
            ds.Clear()

            ' Pictures whose zogid equals the family id are appended last, using the same
            ' numbering as the members' pictures.
            sql = "SELECT * FROM tbl_pic where zogid = " & m_StrFamId


            da = New OleDbDataAdapter(sql, con)

            ' fill the dataset
            da.Fill(ds, "pictures")

            p_StrZogPicturesMax = ds.Tables("pictures").Rows.Count
            j = 0

            For i = 0 To p_StrZogPicturesMax - 1
                Dim strPicFullPath As String
                strPicFullPath = FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(i).Item(1).ToString

                If System.IO.File.Exists(strPicFullPath) = True Then
                    p_StrFamilyPicturesMax_CurrentZog = p_StrFamilyPicturesMax + i - j + 1

                    p_strfamilyPicName(p_StrFamilyPicturesMax_CurrentZog) = ds.Tables("pictures").Rows(i).Item(1).ToString
                    p_strfamilyPicSize(p_StrFamilyPicturesMax_CurrentZog) = ds.Tables("pictures").Rows(i).Item(3).ToString
                    p_strfamilyPicTitle(p_StrFamilyPicturesMax_CurrentZog) = ds.Tables("pictures").Rows(i).Item(8).ToString


                Else
                    j = j + 1
                End If
            Next i
            p_StrFamilyPicturesMax = p_StrFamilyPicturesMax + p_StrZogPicturesMax - j
        End If
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Loads the history paragraphs of m_StrFamId into h_StrHistoryText and h_StrHistoryOrder from
    ''' index 0, and leaves h_StrHistoryMax as the last filled index. The arrays need room for two
    ''' entries past the row count.
    ''' </summary>
    Public Sub loadFamilyHistory()
        'loading the history of the current famiy
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()

        sql = "SELECT * FROM tbl_fam_info where famid = " & m_StrFamId

        da = New OleDbDataAdapter(sql, con)

        ' fill the dataset
        da.Fill(ds, "history")
        h_StrHistoryMax = ds.Tables("history").Rows.Count

        ' Load history into array for displaying
        If h_StrHistoryMax > 0 Then
            ' The paragraphs are shown in the order of column 3, as frmEditHistory numbers them.
            Dim hisRows() As DataRow = ds.Tables("history").Select("", "[order]")
            For i As Integer = 0 To h_StrHistoryMax - 1
                h_StrHistoryText(i) = hisRows(i).Item(1).ToString
                h_StrHistoryOrder(i) = hisRows(i).Item(3).ToString
            Next
            ' Right after the data comes an empty entry, then the closing marker text. For 3
            ' rows, indexes 0-2 hold data, 3 is empty, 4 holds the marker, and h_StrHistoryMax
            ' becomes 4. With no rows, no marker is added.
            h_StrHistoryText(h_StrHistoryMax) = ""
            h_StrHistoryOrder(h_StrHistoryMax) = h_StrHistoryMax
            h_StrHistoryText(h_StrHistoryMax + 1) = "סוף ההסטוריה"
            h_StrHistoryOrder(h_StrHistoryMax + 1) = h_StrHistoryMax + 1
            h_StrHistoryMax = h_StrHistoryMax + 1
        End If

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes h_StrHisText to column 1 and h_StrHisOrder to column 3 of the tbl_fam_info row whose
    ''' faminfoid is h_StrHisId. That row must exist, because Rows(0) is read without a check.
    ''' </summary>
    Public Sub UpdateEdithisInfo()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        'set the sql string
        ' retrieve the records from database
        ds.Clear()
        sql = "SELECT * FROM tbl_fam_info where faminfoid = " & h_StrHisId
        da = New OleDbDataAdapter(sql, con)
        ' fill the dataset
        da.Fill(ds, "history")
        ds.Tables("history").Rows(0).Item(1) = h_StrHisText
        ds.Tables("history").Rows(0).Item(3) = h_StrHisOrder
        Dim cb As New OleDbCommandBuilder(da)
        ' Brackets quote the column names in the generated UPDATE, which is needed because one
        ' column is named order, a reserved word in SQL.
        cb.QuotePrefix = "["
        cb.QuoteSuffix = "]"
        da.Update(ds, "history")

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sets the order of a single history entry to h_StrHisOrder, leaving the orders of all other
    ''' entries as they are.
    ''' </summary>
    Public Sub ChangehisPosition()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()

        sql = "SELECT * FROM tbl_fam_info where famid = " & m_StrFamId

        da = New OleDbDataAdapter(sql, con)

        ' fill the dataset
        da.Fill(ds, "history")
        h_StrHistoryMax = ds.Tables("history").Rows.Count

        ' Load history into array for displaying
        If h_StrHistoryMax > 0 Then
            For i As Integer = 0 To h_StrHistoryMax - 1
                ' The entry is found by its id, which frmEditHistory set in h_StrHisId.
                If ds.Tables("history").Rows(i).Item(0) = h_StrHisId Then
                    ds.Tables("history").Rows(i).Item(3) = h_StrHisOrder
                    Dim cb As New OleDbCommandBuilder(da)
                    cb.QuotePrefix = "["
                    cb.QuoteSuffix = "]"
                    ' Update runs once, for the matched row, and the loop then stops. With no
                    ' match, nothing is written.
                    da.Update(ds, "history")
                    Exit For
                End If
            Next
        End If
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Lowers by one the order of every entry of the family whose order is at least the value in
    ''' h_StrHisId. For example, with h_StrHisId = 3 and orders 1 to 5, orders 3, 4 and 5 become 2,
    ''' 3 and 4.
    ''' </summary>
    Public Sub reArangeFamilyHisOrder()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()

        sql = "SELECT * FROM tbl_fam_info where famid = " & m_StrFamId

        da = New OleDbDataAdapter(sql, con)

        ' fill the dataset
        da.Fill(ds, "history")
        h_StrHistoryMax = ds.Tables("history").Rows.Count

        ' Load history into array for displaying
        If h_StrHistoryMax > 0 Then
            For i As Integer = 0 To h_StrHistoryMax - 1
                ' h_StrHisId is compared with column 3, the order, so for this call it must hold
                ' an order position rather than an entry id.
                If ds.Tables("history").Rows(i).Item(3) >= h_StrHisId Then
                    ds.Tables("history").Rows(i).Item(3) = ds.Tables("history").Rows(i).Item(3) - 1
                    Dim cb As New OleDbCommandBuilder(da)
                    cb.QuotePrefix = "["
                    cb.QuoteSuffix = "]"
                    da.Update(ds, "history")
                End If
            Next
        End If

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Raises by one the order of every entry whose order is at least h_StrHisId. For example, with
    ''' h_StrHisId = 3, orders 3, 4 and 5 become 4, 5 and 6, and no entry is left at order 3.
    ''' </summary>
    Public Sub reArangeFamilyHisOrderPlus()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()

        sql = "SELECT * FROM tbl_fam_info where famid = " & m_StrFamId

        da = New OleDbDataAdapter(sql, con)

        ' fill the dataset
        da.Fill(ds, "history")
        h_StrHistoryMax = ds.Tables("history").Rows.Count

        ' Load history into array for displaying
        If h_StrHistoryMax > 0 Then
            For i As Integer = 0 To h_StrHistoryMax - 1
                If ds.Tables("history").Rows(i).Item(3) >= h_StrHisId Then
                    ds.Tables("history").Rows(i).Item(3) = ds.Tables("history").Rows(i).Item(3) + 1
                    Dim cb As New OleDbCommandBuilder(da)
                    cb.QuotePrefix = "["
                    cb.QuoteSuffix = "]"
                    da.Update(ds, "history")
                End If
            Next
        End If

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Shifts the orders of a family's history entries for a move from h_StrHisOrderOld to
    ''' h_StrHisOrder.
    ''' </summary>
    Public Sub reArangeFamilyHisOrderBetween()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()

        sql = "SELECT * FROM tbl_fam_info where famid = " & m_StrFamId

        da = New OleDbDataAdapter(sql, con)

        ' fill the dataset
        da.Fill(ds, "history")
        h_StrHistoryMax = ds.Tables("history").Rows.Count

        ' Load history into array for displaying
        If h_StrHistoryMax > 0 Then
            For i As Integer = 0 To h_StrHistoryMax - 1
                ' Entries from the new order up to the old one, both ends included, move up by
                ' one. With new = 2 and old = 4, orders 2, 3 and 4 become 3, 4 and 5. Moving
                ' later, entries after the moved one up to the new order move down by one.
                If ds.Tables("history").Rows(i).Item(3) >= h_StrHisOrder And ds.Tables("history").Rows(i).Item(3) <= h_StrHisOrderOld Then
                    ds.Tables("history").Rows(i).Item(3) = ds.Tables("history").Rows(i).Item(3) + 1
                ElseIf ds.Tables("history").Rows(i).Item(3) > h_StrHisOrderOld + 1 And ds.Tables("history").Rows(i).Item(3) <= h_StrHisOrder Then
                    ds.Tables("history").Rows(i).Item(3) = ds.Tables("history").Rows(i).Item(3) - 1
                End If
                ' Update runs only for a row that was just changed; rows outside both ranges cause
                ' no write.
                If ds.Tables("history").Rows(i).RowState = DataRowState.Modified Then
                    Dim cb As New OleDbCommandBuilder(da)
                    cb.QuotePrefix = "["
                    cb.QuoteSuffix = "]"
                    da.Update(ds, "history")
                End If
            Next
        End If

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Appends one history entry with text h_StrHisText, order h_StrHisOrder and famid loadedFamId,
    ''' and fills the extra text and number columns with empty and zero values. The whole table is
    ''' loaded without clearing ds first, and only the new row is inserted.
    ''' </summary>
    Public Sub SaveFamilyHis()

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ' get datable
        Dim sqlstr As String = "select * from tbl_fam_info;"
        Dim cmd As New OleDbCommand
        With cmd
            .CommandType = CommandType.Text
            .Connection = con
            .CommandText = sqlstr
        End With
        da = New OleDbDataAdapter(cmd)
        da.SelectCommand = cmd
        Dim cb As New OleDbCommandBuilder(da)
        ' Brackets quote the column names in the generated INSERT, which is needed because of the
        ' column named order.
        cb.QuotePrefix = "["
        cb.QuoteSuffix = "]"

        da.Fill(ds, "history")

        Dim r As DataRow
        r = ds.Tables("history").NewRow
        ds.Tables("history").Rows.Add(r)
        r.Item("faminfo") = h_StrHisText
        r.Item("famid") = loadedFamId
        r.Item("order") = h_StrHisOrder
        r.Item("str1") = ""
        r.Item("str2") = ""
        r.Item("str3") = ""
        r.Item("str4") = ""
        r.Item("var1") = "0"
        r.Item("var2") = "0"
        r.Item("var3") = "0"
        r.Item("var4") = "0"
        da.Update(ds, "history")


        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the one history entry whose faminfoid is h_StrHisId. The connection string is set
    ''' from DbProvider and DbSource before the command runs.
    ''' </summary>
    Public Sub DeleteFamilyHis()
        con.ConnectionString = DbProvider & DbSource
        Dim cmd As New OleDbCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "DELETE FROM tbl_fam_info WHERE faminfoid = " & h_StrHisId
        ' The Using block disposes the shared con when it ends. The string is then set again, so
        ' later methods that call con.Open find it in place.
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
    ''' Deletes every history entry of the family m_StrFamId, handling the connection the same way
    ''' as DeleteFamilyHis.
    ''' </summary>
    Public Sub DelFamilyHisByFam()
        con.ConnectionString = DbProvider & DbSource
        Dim cmd As New OleDbCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "DELETE FROM tbl_fam_info WHERE famid = " & m_StrFamId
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
    ''' Copies the family's videos into the v_StrVideo arrays from index 1, with v_StrVideoMax as
    ''' their count. For each video it takes the file name from column 3, the title from column 1,
    ''' and the start and end times from columns 10 and 11.
    ''' </summary>
    Public Sub loadFamilyVideo()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ' retrieve the records from database
        ds.Clear()

        sql = "SELECT * FROM tbl_vid where famid = " & m_StrFamId

        da = New OleDbDataAdapter(sql, con)

        ' fill the dataset
        da.Fill(ds, "video")
        v_StrVideoMax = ds.Tables("video").Rows.Count
        For i As Integer = 0 To v_StrVideoMax - 1
            Dim j As Integer = i + 1
            v_StrVideoFileName(j) = ds.Tables("video").Rows(i).Item(3).ToString
            v_StrVideoTitle(j) = ds.Tables("video").Rows(i).Item(1).ToString
            v_StrVideoStartTime(j) = ds.Tables("video").Rows(i).Item(10).ToString
            v_StrVideoEndTime(j) = ds.Tables("video").Rows(i).Item(11).ToString
        Next i
        If con.State = ConnectionState.Open Then
            con.Close()
        End If


    End Sub
End Module
