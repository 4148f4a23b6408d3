' Reads and writes application settings held in tbl_sys, where column 1 of each row is the key and
' other columns hold its values. It also keeps picture categories as "PicCategory" rows in the
' same table, and detects and normalises date formats. The database methods share the module-level
' con, ds, da, sql and MaxRows: each opens con if it is closed, usually clears ds, refills the
' "sys" table and closes con at the end. GetSystemDateFormat sets DateStrFormatM, which
' DateCulture, CheckUdates and CheckDateValidation all read, so it has to run before them. The
' date 11/11/1111 is the "no date" value that these methods write and test for.
Partial Module varaiables

    ''' <summary>
    ''' Writes the current module-level settings back into tbl_sys by matching each row's key in
    ''' column 1. The target column depends on the key: most keys use column 2, Password uses 6,
    ''' ColorSet uses 3, and DefSoundSet spreads across columns 4, 5 and 9.
    ''' </summary>
    Public Sub UpdateApplicationInfo()

        Dim cb As OleDb.OleDbCommandBuilder
        Dim Row As DataRow

        ' con is opened only when it is closed, but it is closed unconditionally at the end. A
        ' caller that had con open will find it closed afterwards.
        If con.State = ConnectionState.Closed Then con.Open()

        ' Clearing the shared dataset keeps the Fill below from mixing these rows with rows left
        ' over from an earlier query.
        ds.Clear()
        sql = "SELECT * FROM tbl_sys"

        da = New OleDb.OleDbDataAdapter(sql, con)

        da.Fill(ds, "sys")

        MaxRows = ds.Tables("sys").Rows.Count

        ' A key with no row gets nothing written. If several rows share a key, each of them is
        ' overwritten.
        For irow = 0 To MaxRows - 1

            If ds.Tables("sys").Rows(irow).Item(1).ToString = "Password" Then ds.Tables("sys").Rows(irow).Item(6) = adminPassword
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "Lang" Then ds.Tables("sys").Rows(irow).Item(2) = SetaLang
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "DateSyntax" Then ds.Tables("sys").Rows(irow).Item(2) = DateSyntaxInt
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "ShowHebDates" Then ds.Tables("sys").Rows(irow).Item(2) = ShowHebDates
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "ShowUserPicInFam" Then ds.Tables("sys").Rows(irow).Item(2) = ShowUserPicInFam
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "StartFamId" Then ds.Tables("sys").Rows(irow).Item(2) = StartFamId : ds.Tables("sys").Rows(irow).Item(3) = StartFamName
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "ViewStyle" Then ds.Tables("sys").Rows(irow).Item(2) = SetSize
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "PicTiming" Then ds.Tables("sys").Rows(irow).Item(2) = PicTiming
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "UserBigPic" Then ds.Tables("sys").Rows(irow).Item(2) = UserBigPic
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "ChangeUserPic" Then ds.Tables("sys").Rows(irow).Item(2) = ChangeUserPic
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "ShowEvents" Then ds.Tables("sys").Rows(irow).Item(2) = ShowEventsBy

            ' In a single-line If, the Else binds to the inner If. So only DefSoundSet rows get
            ' "1" or "0", and all other rows are left alone.
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "DefSoundSet" Then If playMusic = True Then ds.Tables("sys").Rows(irow).Item(4) = "1" Else ds.Tables("sys").Rows(irow).Item(4) = "0"
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "DefSoundSet" Then ds.Tables("sys").Rows(irow).Item(9) = DefMusicPlay
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "DefSoundSet" Then ds.Tables("sys").Rows(irow).Item(5) = MusicVolume

            If ds.Tables("sys").Rows(irow).Item(1).ToString = "CopyPicBackup" Then ds.Tables("sys").Rows(irow).Item(2) = CopyPicBackup

            If ds.Tables("sys").Rows(irow).Item(1).ToString = "ColorSet" Then ds.Tables("sys").Rows(irow).Item(3) = ColorSelectInt

            ' The builder generates the UPDATE from the SELECT. Because Update runs inside the
            ' loop, each row's changes are sent as the loop passes it, so rows handled before an
            ' exception are already stored.
            cb = New OleDb.OleDbCommandBuilder(da)
            da.Update(ds, "sys")
        Next
        Application.DoEvents()
        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Generic single-setting writer. Before calling, set TblSysFixStr to the key, TblSysNum1 to
    ''' the column index and TblSysVar1 to its value. On matching rows, column 11 also receives
    ''' TblSysVar2.
    ''' </summary>
    Public Sub UpdateOneInfoOfApplication()

        Dim cb As OleDb.OleDbCommandBuilder
        Dim Row As DataRow

        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_sys"

        da = New OleDb.OleDbDataAdapter(sql, con)

        da.Fill(ds, "sys")

        MaxRows = ds.Tables("sys").Rows.Count

        For irow = 0 To MaxRows - 1

            If ds.Tables("sys").Rows(irow).Item(1).ToString = TblSysFixStr Then ds.Tables("sys").Rows(irow).Item(TblSysNum1) = TblSysVar1 : ds.Tables("sys").Rows(irow).Item(11) = TblSysVar2

            cb = New OleDb.OleDbCommandBuilder(da)
            da.Update(ds, "sys")
        Next
        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Copies the title, start-picture and credit texts from column 2 into module strings. Nothing
    ''' in ds is modified here.
    ''' </summary>
    Public Sub UpdateDeployInfo()

        Dim cb As OleDb.OleDbCommandBuilder
        Dim Row As DataRow

        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_sys"

        da = New OleDb.OleDbDataAdapter(sql, con)

        da.Fill(ds, "sys")

        MaxRows = ds.Tables("sys").Rows.Count

        For irow = 0 To MaxRows - 1

            ' The Else belongs to the inner If, so rows with other keys leave the string
            ' untouched. A matching row that stores "0" sets the string to empty; for example,
            ' TitleTop holding "0" gives lblWelcomeStr = "".
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "TitleTop" Then If ds.Tables("sys").Rows(irow).Item(2).ToString <> "0" Then lblWelcomeStr = ds.Tables("sys").Rows(irow).Item(2).ToString Else lblWelcomeStr = ""
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "Title" Then If ds.Tables("sys").Rows(irow).Item(2).ToString <> "0" Then lblWelcome2Str = ds.Tables("sys").Rows(irow).Item(2).ToString Else lblWelcome2Str = ""
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "PicStart" Then If ds.Tables("sys").Rows(irow).Item(2).ToString <> "0" Then picStart = ds.Tables("sys").Rows(irow).Item(2).ToString Else picStart = ""
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "UserDeploy" Then If ds.Tables("sys").Rows(irow).Item(2).ToString <> "0" Then lblDeployUserStr = ds.Tables("sys").Rows(irow).Item(2).ToString Else lblDeployUserStr = ""
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "CreditTop" Then If ds.Tables("sys").Rows(irow).Item(2).ToString <> "0" Then lblDeployUserCreditStr = ds.Tables("sys").Rows(irow).Item(2).ToString Else lblDeployUserCreditStr = ""
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "CreditDown" Then If ds.Tables("sys").Rows(irow).Item(2).ToString <> "0" Then lblDeployUserCredit2Str = ds.Tables("sys").Rows(irow).Item(2).ToString Else lblDeployUserCredit2Str = ""
            cb = New OleDb.OleDbCommandBuilder(da)
            da.Update(ds, "sys")
        Next

        If con.State = ConnectionState.Open Then con.Close()

    End Sub


    ''' <summary>
    ''' DateTextGandH must be loaded from strEngDateCompare before DateGtoHFunction runs, and the
    ''' comparison reads it afterwards. The flag is only ever set to True here, so the caller must
    ''' clear it beforehand.
    ''' </summary>
    Public Sub DatesAreNotEqule()

        DateTextGandH = strEngDateCompare
        DateGtoHFunction()
        If DateTextGandH <> strHebDateCompare Then strDateCompareConflict = True

    End Sub

    ''' <summary>
    ''' Turns DateCultureStr into DateCultureStrDate plus the display text DateCultureStrDateStr, in
    ''' the day/month order chosen by DateStrFormatM. Text that is not a date becomes 11/11/1111.
    ''' </summary>
    Public Sub DateCulture()
        If IsDate(DateCultureStr) = True Then
            ' These are two-digit-year renderings of 11/11/1111, which CDate would read as 2011,
            ' so they are mapped back to 1111. Comparing only the first 9 or 8 characters ignores
            ' any trailing time text.
            Select Case Mid(DateCultureStr, 1, 9)
                Case "11-Nov-11", "11/Nov/11" : DateCultureStrDate = CDate("11/11/1111") : DateCultureStrDateStr = "11/11/1111" : Exit Sub
            End Select
            Select Case Mid(DateCultureStr, 1, 8)
                Case "11/11/11", "11-11-11" : DateCultureStrDate = CDate("11/11/1111") : DateCultureStrDateStr = "11/11/1111" : Exit Sub
            End Select
            ' Parses with the current culture. If DateStrFormatM is none of the four codes, only
            ' this parse applies and DateCultureStrDateStr keeps its previous value.
            DateCultureStrDate = CDate(DateCultureStr)

            ' In day-first mode ("m"), the date is rendered as dd/MM/yyyy through il and then
            ' parsed again.
            If DateStrFormatM = "m" Then
                DateCultureStrDate = CDate(DateCultureStrDate.ToString("dd/MM/yyyy", il))
                DateCultureStrDateStr = DateCultureStrDate.ToString("dd/MM/yyyy", il)
            End If

            If DateStrFormatM = "my" Then

                ' The text is built from unpadded parts. For 5 March 2020 it is "5/3/2020", and
                ' after parsing, DateCultureStrDateStr becomes "05/03/2020".
                Dim x_strDate = CStr(DateAndTime.Day(DateCultureStrDate)) & "/" & CStr(Month(DateCultureStrDate)) & "/" & CStr(Year(DateCultureStrDate))
                DateCultureStrDate = CDate(x_strDate)
                DateCultureStrDateStr = DateCultureStrDate.ToString("dd/MM/yyyy", il)
            End If

            ' Month-first mode mirrors "m" but uses MM/dd/yyyy.
            If DateStrFormatM = "s" Then
                DateCultureStrDate = CDate(DateCultureStrDate.ToString("MM/dd/yyyy", il))
                DateCultureStrDateStr = DateCultureStrDate.ToString("MM/dd/yyyy", il)
            End If

            If DateStrFormatM = "sy" Then
                Dim x_strMonth As String = CStr(Month(CDate(DateCultureStr)))
                Dim x_strDay As String = CStr(DateAndTime.Day(CDate(DateCultureStr)))
                Dim x_strYear As String = CStr(Year(CDate(DateCultureStr)))

                ' Month-first text is rebuilt from DateCultureStr. For 5 March 2020 it is
                ' "3/5/2020", which gives the display string "03/05/2020".
                Dim x_strDate = CStr(Month(CDate(DateCultureStr))) & "/" & CStr(DateAndTime.Day(CDate(DateCultureStr))) & "/" & CStr(Year(CDate(DateCultureStr)))
                DateCultureStrDate = CDate(x_strDate)
                DateCultureStrDateStr = DateCultureStrDate.ToString("MM/dd/yyyy", il)
            End If
        Else
            DateCultureStrDate = CDate("11/11/1111")
            DateCultureStrDateStr = "11/11/1111"
        End If

    End Sub

    ''' <summary>
    ''' Splits StrSplitBySpace on "-" and stores the parts from index 1 upward, with the part count
    ''' in StrSplitMax. For "yyyy-MM-dd" the parts are "yyyy", "MM", "dd" and StrSplitMax is 3.
    ''' Adjacent separators yield empty parts.
    ''' </summary>
    Private Sub splitDateByMinus()

        Dim words As String() = StrSplitBySpace.Split(New Char() {"-"c})

        StrSplitMax = 0

        For Each strt As String In words

            StrSplitMax = StrSplitMax + 1
            StrSplictStr(StrSplitMax) = strt

        Next

    End Sub
    ''' <summary>
    ''' Works the same way as splitDateByMinus, but splits on "/".
    ''' </summary>
    Private Sub splitDateByNext()

        Dim words As String() = StrSplitBySpace.Split(New Char() {"/"c})

        StrSplitMax = 0

        For Each strt As String In words

            StrSplitMax = StrSplitMax + 1
            StrSplictStr(StrSplitMax) = strt

        Next

    End Sub

    ''' <summary>
    ''' Derives DateStrFormatM from the culture's short date pattern. It becomes "s" when the first
    ''' part starts with year or month and "m" when the second part starts with month, with a
    ''' trailing "y" added for two-digit years.
    ''' </summary>
    Public Sub GetSystemDateFormat()

        Dim x = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern

        ' A pattern with no separator character leaves StrSplictStr as it was, so the parts read
        ' below are its earlier contents.
        For z = 1 To Len(x)
            ' Mid counts from 1 but Char.IsLetter counts from 0, hence z - 1. The first non-letter
            ' character decides the split; any separator other than "-" or "/" is replaced
            ' everywhere by "/". For example, "dd.MM.yyyy" stops at z = 3, becomes "dd/MM/yyyy"
            ' and splits into "dd", "MM", "yyyy".
            If Mid(x, z, 1) = "-" Then StrSplitBySpace = x : splitDateByMinus() : Exit For
            If Mid(x, z, 1) = "/" Then StrSplitBySpace = x : splitDateByNext() : Exit For
            If Not Char.IsLetter(x, z - 1) Then StrSplitBySpace = x.Replace(Mid(x, z, 1), "/") : splitDateByNext() : Exit For
        Next

        Dim YNow_Fm As String = StrSplictStr(1)
        Dim MNow_Fm As String = StrSplictStr(2)
        Dim DNow_Fm As String = StrSplictStr(3)

        Dim YISY2 As Boolean

        ' YISY2 is set only when a part is exactly "yy"; parts such as "yyyy" or "y" do not set
        ' it.
        If StrSplictStr(1) = "yy" Or StrSplictStr(2) = "yy" Or StrSplictStr(3) = "yy" Then YISY2 = True

        ' Branch order matters here. "yyyy/MM/dd" gives "s" because the first part is tested
        ' before the second, "dd.MM.yyyy" gives "m" and "M/d/yy" gives "sy". The test is
        ' case-sensitive, and a pattern that matches no branch leaves DateStrFormatM unchanged.
        If Mid(StrSplictStr(1), 1, 1) = "y" Then
            DateStrFormatM = "s" : If YISY2 = True Then DateStrFormatM = "sy" : Exit Sub
        ElseIf Mid(StrSplictStr(1), 1, 1) = "M" Then
            DateStrFormatM = "s" : If YISY2 = True Then DateStrFormatM = "sy" : Exit Sub
        ElseIf Mid(StrSplictStr(2), 1, 1) = "M" Then
            DateStrFormatM = "m" : If YISY2 = True Then DateStrFormatM = "my" : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Allows Latin letters, Hebrew letters from alef to tav (final forms fall inside that range)
    ''' and the apostrophe. Digits, spaces and every other character set KeyAllowed to False.
    ''' </summary>
    Public Sub KeyAllowOnlyWords()

        If (ch >= "a" And ch <= "z") Or (ch >= "A" And ch <= "Z") Or (ch >= "א" And ch <= "ת") Or ch = "'" Then KeyAllowed = True Else KeyAllowed = False

    End Sub


    ''' <summary>
    ''' Appends a "PicCategory" row with p_SubjectText in var1 and fixed defaults elsewhere. ds is
    ''' not cleared here, but rows coming from Fill are unchanged, so Update inserts only the new
    ''' row.
    ''' </summary>
    Public Sub SavePicSubject()

        If con.State = ConnectionState.Closed Then con.Open()

        Dim sql As String = "SELECT * FROM tbl_sys"

        Dim trSys As New OleDb.OleDbCommand
        With trSys
            .CommandType = CommandType.Text
            .Connection = con
            .CommandText = sql
        End With

        da = New OleDb.OleDbDataAdapter(trSys)
        da.SelectCommand = trSys
        Dim Cb As New OleDb.OleDbCommandBuilder(da)
        ' Bracket quoting makes the generated INSERT wrap identifiers in [ ].
        Cb.QuotePrefix = "["
        Cb.QuoteSuffix = "]"

        da.Fill(ds, "sys")

        Dim xRecs As DataRow = ds.Tables("sys").NewRow
        ds.Tables("sys").Rows.Add(xRecs)

        xRecs.Item("sysname") = "PicCategory"
        xRecs.Item("var1") = p_SubjectText
        xRecs.Item("var2") = ""
        xRecs.Item("var3") = ""
        xRecs.Item("var4") = ""
        xRecs.Item("var5") = ""
        xRecs.Item("var6") = "0"
        xRecs.Item("var7") = ""
        xRecs.Item("var8") = ""
        xRecs.Item("var9") = "0"
        xRecs.Item("var10") = "0"
        ' depDate gets the same 11/11/1111 "no date" value that the date methods test for.
        xRecs.Item("depDate") = "11/11/1111"

        da.Update(ds, "sys")

        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' p_SubjectId is concatenated into the query, so it must be a numeric sysid of an existing
    ''' row. With no match, Rows(0) throws before con is closed. Column 2 is the column that
    ''' getAllSubjects reads as the subject text.
    ''' </summary>
    Public Sub UpdatePicSubject()

        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_sys where sysid = " & p_SubjectId
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        ds.Tables("sys").Rows(0).Item(2) = p_SubjectText
        Dim cb As New OleDb.OleDbCommandBuilder(da)
        da.Update(ds, "sys")
        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Loads the PicCategory rows into the parallel arrays subjectNum (id from column 0) and
    ''' subjectText (column 2), starting at index 0, and sets maxSubject to the count. Entries
    ''' beyond maxSubject - 1 from earlier calls remain, so readers must stop at maxSubject.
    ''' </summary>
    Public Sub getAllSubjects()

        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_sys  where sysname  = 'PicCategory' "
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        maxSubject = ds.Tables("sys").Rows.Count

        For i = 0 To maxSubject - 1
            subjectNum(i) = CInt(ds.Tables("sys").Rows(i).Item(0).ToString)
            subjectText(i) = ds.Tables("sys").Rows(i).Item(2).ToString
        Next
        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    Public Sub MyFamilyReadOnly()

    End Sub

    ''' <summary>
    ''' i is a fresh local starting at 0, so it is 1 at the tests below and MyFamilyPicAndInfoId
    ''' becomes 1. The status is "Limit" when loadedFamId equals that id and "Full" otherwise.
    ''' </summary>
    Public Sub MyFamilyPicAndInfo()
        Dim i As Integer
        i = i + 1
        If i = 1 Then MyFamilyPicAndInfoId = i
        If i = 2 Then MyFamilyPicAndInfoId = i
        If i = 5 Then MyFamilyPicAndInfoId = i
        If i = 20 Then MyFamilyPicAndInfoId = i
        If i = 47 Then MyFamilyPicAndInfoId = i
        If i = 53 Then MyFamilyPicAndInfoId = i
        If i = 78 Then MyFamilyPicAndInfoId = i

        If loadedFamId = MyFamilyPicAndInfoId Then
            MyFamilyPicAndInfoStatus = "Limit"
        Else
            MyFamilyPicAndInfoStatus = "Full"

        End If



    End Sub
    Public Sub CheckIfDeployIsSet()

        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_sys  where sysname  = 'UserDeploySet' "
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        MaxRows = ds.Tables("sys").Rows.Count
        ' The flag is only ever set to True, when no UserDeploySet row exists. An existing row
        ' leaves it as it was, so the caller must set it to False first.
        If MaxRows = 0 Then UserDeployNotSetYet = True


        If con.State = ConnectionState.Open Then con.Close()

    End Sub


    ''' <summary>
    ''' Loads the same texts as UpdateDeployInfo, without an Update, and also reads the English
    ''' title texts from column 4 of the TitleTop and Title rows.
    ''' </summary>
    Public Sub GetHomePageSettings()

        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_sys"

        da = New OleDb.OleDbDataAdapter(sql, con)

        da.Fill(ds, "sys")

        MaxRows = ds.Tables("sys").Rows.Count
        For irow = 0 To MaxRows - 1


            If ds.Tables("sys").Rows(irow).Item(1).ToString = "TitleTop" Then If ds.Tables("sys").Rows(irow).Item(2).ToString <> "0" Then lblWelcomeStr = ds.Tables("sys").Rows(irow).Item(2).ToString Else lblWelcomeStr = ""
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "Title" Then If ds.Tables("sys").Rows(irow).Item(2).ToString <> "0" Then lblWelcome2Str = ds.Tables("sys").Rows(irow).Item(2).ToString Else lblWelcome2Str = ""
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "TitleTop" Then If ds.Tables("sys").Rows(irow).Item(4).ToString <> "0" Then lblWelcomeStrEng = ds.Tables("sys").Rows(irow).Item(4).ToString Else lblWelcomeStrEng = ""
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "Title" Then If ds.Tables("sys").Rows(irow).Item(4).ToString <> "0" Then lblWelcome2StrEng = ds.Tables("sys").Rows(irow).Item(4).ToString Else lblWelcome2StrEng = ""
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "PicStart" Then If ds.Tables("sys").Rows(irow).Item(2).ToString <> "0" Then picStart = ds.Tables("sys").Rows(irow).Item(2).ToString Else picStart = ""
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "UserDeploy" Then If ds.Tables("sys").Rows(irow).Item(2).ToString <> "0" Then lblDeployUserStr = ds.Tables("sys").Rows(irow).Item(2).ToString Else lblDeployUserStr = ""
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "CreditTop" Then If ds.Tables("sys").Rows(irow).Item(2).ToString <> "0" Then lblDeployUserCreditStr = ds.Tables("sys").Rows(irow).Item(2).ToString Else lblDeployUserCreditStr = ""
            If ds.Tables("sys").Rows(irow).Item(1).ToString = "CreditDown" Then If ds.Tables("sys").Rows(irow).Item(2).ToString <> "0" Then lblDeployUserCredit2Str = ds.Tables("sys").Rows(irow).Item(2).ToString Else lblDeployUserCredit2Str = ""

        Next
        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Builds the masked display text CheckDStr for CheckDfs, with zeros in place of parts that are
    ''' not known. CheckDsize "4" means the date has year only and "6" means month and year; any
    ''' other value means a full date.
    ''' </summary>
    Public Sub CheckUdates()


        y_StrDSize = "1"
        Dim x As String
        x = CheckDfs
        If DateStrFormatM = "m" Or DateStrFormatM = "my" Then x = Format(CheckDfs, "dd/MM/yyyy")
        If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then x = Format(CheckDfs, "MM/dd/yyyy")

        ' The "no date" value gives a blank mask and a false flag, while y_StrDSize stays at the
        ' "1" set above.
        If CheckDfs = CDate("11/11/1111") Then CheckDStr = "  /  /" : lblXDateSyntaxOk = False : Exit Sub

        If CheckDsize = "4" Then
            ' The Mid positions assume a two-digit day and month and a one-character separator.
            ' With size "4", 15 March 2020 gives "00/00/2020".
            CheckDStr = "00/00/" & Mid(x, 7, 4)
        ElseIf CheckDsize = "6" Then

            ' With size "6", "m" turns x = "15/03/2020" into "00/03/2020", and "s" turns x =
            ' "03/15/2020" into "03/00/2020".
            If DateStrFormatM = "m" Or DateStrFormatM = "my" Then CheckDStr = "00/" & Mid(x, 4, 7)
            If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then CheckDStr = Mid(x, 1, 2) & "/00/" & Mid(x, 7, 4)
        Else : CheckDStr = x
        End If
        lblXDateSyntaxOk = True


    End Sub
    ''' <summary>
    ''' Classifies the text in lblDateValidation. "00" in both day and month gives y_StrDSize "4"
    ''' and "00" in the day alone gives "6". A real date is normalised through DateCulture and gives
    ''' "8"; anything else gives "1" and is rejected. These are the same size codes that CheckUdates
    ''' reads from CheckDsize.
    ''' </summary>
    Public Sub CheckDateValidation()

        Dim Mo As String
        Dim Dy As String

        ' Day and month positions follow DateStrFormatM. If no code matches, Dy and Mo stay
        ' Nothing and non-date text falls to the rejecting branch.
        If DateStrFormatM = "m" Or DateStrFormatM = "my" Then
            Dy = Mid(lblDateValidation, 1, 2)
            Mo = Mid(lblDateValidation, 4, 2)
        End If
        If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then
            Mo = Mid(lblDateValidation, 1, 2)
            Dy = Mid(lblDateValidation, 4, 2)
        End If

        ' When lblDateMask is False, even a real date lands here and passes only if its day is
        ' "00". Under "m", "00/05/2020" is not a date, so Dy "00" with Mo "05" gives "6", and the
        ' block below is skipped.
        If IsDate(lblDateValidation) = False Or lblDateMask = False Then
            If Dy = "00" And Mo = "00" Then
                y_StrDSize = "4" : lblYDateSyntaxOk = True
            ElseIf Dy = "00" Then
                y_StrDSize = "6" : lblYDateSyntaxOk = True
            Else
                y_StrDSize = "1" : lblYDateSyntaxOk = False : Exit Sub
            End If
        End If

        ' The 11/11/1111 value is excluded so that it is never normalised. DateCulture then fills
        ' DateCultureStrDate and DateCultureStrDateStr for the caller.
        If IsDate(lblDateValidation) = True And lblDateValidation <> "11/11/1111" Then

            DateCultureStr = lblDateValidation
            DateCulture()
            lblYDateSyntaxOk = True
            y_StrDSize = "8"

        End If

    End Sub


End Module
