' Converts Hebrew-calendar date text into numeric Gregorian date strings, and moves user and
' family records between shared module fields and the tbl_user and tbl_fam tables.
' DateHtoGFunction reads DateTextGandH and splits it into day, month and year. It turns the
' letters into numbers with Gematria, builds the date on HebrewCalendar, and leaves its result in
' DateTextGandHstr, u_StrDSizeS and DateConvertOk, or sets dateHebMsgError. The database methods
' share one connection, DataSet, adapter and sql string, so they must run one after another.
' loadUserInfo and updateUserInfo address tbl_user columns by position and so rely on the same
' column order; SaveUsersAddNewFamilyInfo inserts a row and then calls GetUserID to learn its id.
Partial Module varaiables

    '=================================


    ' Users

    ' fam

    ' ==================================

    Public Sub DateHtoGFunction()

        Dim DateHebDay, DateHebMonth, DateHebYear As String
        ' NumOfFunction records how precise the input was: 1 means year only, 2 means month and
        ' year, and 3 means a full date. It later selects the output pattern and is copied to
        ' u_StrDSizeS.
        Dim NumOfFunction As Integer

        Dim cal As New System.Globalization.HebrewCalendar
        Dim MyDateHeb As Date
        Dim NumMonth As Integer
        Try

            ' Cleans the input through the shared helper modules. After SplitBySpace.Main,
            ' StrSplictStr holds the words from index 1 and StrSplitMax holds their count; the
            ' branches below select on that count.
            StrRemoveNonWordCharacters = DateTextGandH
            RemoveNonWordsCharacters.Main()
            StrSplitBySpace = StrRemoveNonWordCharacters
            SplitBySpace.Main()


            ' Four words means a day, a two-word month and a year. Positions come from the raw
            ' DateTextGandH rather than the split words, so the month keeps its apostrophe.
            If StrSplitMax = 4 Then


                ' in wordpres must delete  all  tim cahr ה - ו - ת -ב -ל - ו - מ 
                ' at the first of the string
                Dim MyLenStr As Integer = Len(DateTextGandH)

                Dim myString = DateTextGandH
                Dim startOf As Integer = InStr(myString, " ")
                Dim endOf As Integer
                endOf = InStrRev(myString, " ") 'assume the init pos is the length of the string


                DateHebDay = Mid(myString, 1, startOf - 1)
                ' The month starts two characters after the first space, which skips the space and
                ' the month's first letter, and ends before the last space. For "יב באדר ב'
                ' תשפ"ד", startOf is 3 and endOf is 11, so Mid(s, 5, 6) gives "אדר ב'".
                DateHebMonth = Mid(myString, startOf + 2, endOf - startOf - 2)
                DateHebYear = Mid(myString, endOf + 1, MyLenStr - endOf)
                NumOfFunction = 3

                If StrSplitMax = 3 And StrSplictStr(2) = "אדר א" Or StrSplictStr(2) = "אדר ב" Then

                End If

            End If
            ' Three words are read as day, month and year. The אדר case below expects the second
            ' word without its apostrophe, because it appends one itself.
            If StrSplitMax = 3 Then


                DateHebDay = StrSplictStr(1)
                DateHebMonth = StrSplictStr(2)
                DateHebYear = StrSplictStr(3)
                NumOfFunction = 3
                ' A month and year whose month is two words, as DateGtoHFunction writes אדר א' תשפ"ד.
                If StrSplictStr(1) = "אדר" Then
                    NumOfFunction = 2
                    DateHebDay = "א"
                    DateHebMonth = "אדר " & StrSplictStr(2) & "'"
                End If

            End If
            ' With only a month and a year, the day is set to א, which is worth 1, so the date
            ' falls on the first of the month. Only the month and year reach the output.
            If StrSplitMax = 2 Then
                NumOfFunction = 2
                DateHebDay = "א"
                DateHebMonth = StrSplictStr(1)
                DateHebYear = StrSplictStr(2)
            End If
            ' A year alone is anchored to 1 תשרי, the first month in HebrewCalendar's numbering.
            ' Only the year reaches the output.
            If StrSplitMax = 1 Then
                NumOfFunction = 1
                DateHebDay = "א"
                DateHebMonth = "תשרי"
                DateHebYear = StrSplictStr(1)
            End If

            ' only look in the final library looks like
            ' in old Libray the add one day before showing in screen
            If Mid(DateHebMonth, 1, 1) = "ב" Then
                Dim StrLen As Integer
                StrLen = Len(DateHebMonth)
                DateHebMonth = Mid(DateHebMonth, 2, StrLen)
            End If

            ' A month name that matches none of these lines leaves NumMonth at 0. HebrewCalendar
            ' rejects month 0, so the Date constructor throws and the Catch sets dateHebMsgError.
            If DateHebMonth = "תשרי" Then NumMonth = 1
            If DateHebMonth = "חשוון" Then NumMonth = 2
            If DateHebMonth = "כסלו" Then NumMonth = 3
            If DateHebMonth = "טבת" Then NumMonth = 4
            If DateHebMonth = "שבט" Then NumMonth = 5
            If DateHebMonth = "אדר" Or DateHebMonth = "אדר א'" Or DateHebMonth = "אדר ב'" Then NumMonth = 6
            If DateHebMonth = "ניסן" Then NumMonth = 7
            If DateHebMonth = "אייר" Then NumMonth = 8
            If DateHebMonth = "סיון" Then NumMonth = 9
            If DateHebMonth = "תמוז" Then NumMonth = 10
            If DateHebMonth = "אב" Then NumMonth = 11
            If DateHebMonth = "אלול" Then NumMonth = 12

            Dim date1, month1, year1 As Integer

            ' Gematria ignores letter order, so "ט"ו" gives 9+6 = 15. A day of 0, or one past the
            ' month's length, makes the Date constructor throw.
            date1 = Gematria(DateHebDay)
            ' The year must be written without its thousands letter. "תשפ"ד" gives 400+300+80+4 =
            ' 784 and so 5784, whereas "ה'תשפ"ד" would give 5789.
            year1 = Gematria(DateHebYear) + 5000
            ' HebrewCalendar numbers months from תשרי as 1, and a leap year has 13 months: there
            ' אדר א' (and plain אדר) stays 6, while אדר ב' and later months are shifted up by one.
            ' For example, ניסן (7) becomes month 8 in a leap year and stays 7 in a common year.
            If cal.IsLeapYear(year1) And (NumMonth > 6 Or DateHebMonth = "אדר ב'") Then
                MyDateHeb = New Date(year1, NumMonth + 1, date1, New System.Globalization.HebrewCalendar)
            Else
                If NumMonth = 6 Then
                    MyDateHeb = New Date(year1, NumMonth, date1, New System.Globalization.HebrewCalendar)
                Else
                    If NumMonth > 6 Then
                        MyDateHeb = New Date(year1, NumMonth, date1, New System.Globalization.HebrewCalendar)
                    Else
                        MyDateHeb = New Date(year1, NumMonth, date1, New System.Globalization.HebrewCalendar)

                    End If
                End If
            End If

        Catch ex As Exception

            ' Any parsing or range failure ends here. The output strings and DateConvertOk are
            ' left as they were.
            dateHebMsgError = True

            Exit Sub

        End Try


        Dim MyCalendar As New System.Globalization.GregorianCalendar()


        Dim DayofWeek(6) As String


        Dim DayTime As String
        Dim MonthText As String
        Dim YearText As String


        Dim MonthOfYear(11) As String
        '--------------------------------------------------------------

        MonthOfYear(0) = "ינואר"
        MonthOfYear(1) = "פברואר"
        MonthOfYear(2) = "מרץ"
        MonthOfYear(3) = "אפריל"
        MonthOfYear(4) = "מאי"
        MonthOfYear(5) = "יוני"
        MonthOfYear(6) = "יולי"
        MonthOfYear(7) = "אוגוסט"
        MonthOfYear(8) = "ספטמבר"
        MonthOfYear(9) = "אוקטובר"
        MonthOfYear(10) = "נובמבר"
        MonthOfYear(11) = "דצמבר"


        DayofWeek(0) = "ראשון"
        DayofWeek(1) = "שני"
        DayofWeek(2) = "שלישי"
        DayofWeek(3) = "רביעי"
        DayofWeek(4) = "חמישי"
        DayofWeek(5) = "שישי"
        DayofWeek(6) = "שבת"

        '--------------------------------------------------------------


        '--------------------------------------------------------------
        DayTime = Format(MyCalendar.GetDayOfMonth(MyDateHeb), "00")
        ' The Gregorian month goes to a Hebrew name and then back to two digits, so MonthText is
        ' always "01" to "12", and DayTime is padded to two digits to fit the date boxes' mask
        ' 00/00/0000. For example, 5 March 2024 gives "03/05/2024" in the "s" format.
        MonthText = (MonthOfYear(MyCalendar.GetMonth(MyDateHeb) - 1))
        ' The date value is stored on the Gregorian calendar no matter which calendar built it, so
        ' these getters return the Gregorian day, month and year.
        YearText = MyCalendar.GetYear(MyDateHeb)

        If MonthText = "ינואר" Then MonthText = "01"
        If MonthText = "פברואר" Then MonthText = "02"
        If MonthText = "מרץ" Then MonthText = "03"
        If MonthText = "אפריל" Then MonthText = "04"
        If MonthText = "מאי" Then MonthText = "05"
        If MonthText = "יוני" Then MonthText = "06"
        If MonthText = "יולי" Then MonthText = "07"
        If MonthText = "אוגוסט" Then MonthText = "08"
        If MonthText = "ספטמבר" Then MonthText = "09"
        If MonthText = "אוקטובר" Then MonthText = "10"
        If MonthText = "נובמבר" Then MonthText = "11"
        If MonthText = "דצמבר" Then MonthText = "12"

        '--------------------------------------------------------------
        '--- if the DateHebMonth = 0 's ignor the !

        If NumMonth = 0 Then
            dateHebMsgError = True
            Exit Sub
        End If
        '--------------------------------------------------------------
        If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then
            If NumOfFunction = 1 Then
                DateTextGandHstr = "00/00/" & YearText
            End If
            If NumOfFunction = 2 Then
                DateTextGandHstr = MonthText & "/00/" & YearText
            End If
            If NumOfFunction = 3 Then
                DateTextGandHstr = MonthText & "/" & DayTime & "/" & YearText

            End If
        End If
        If DateStrFormatM = "m" Or DateStrFormatM = "my" Then
            If NumOfFunction = 1 Then
                DateTextGandHstr = "00/00/" & YearText
            End If
            If NumOfFunction = 2 Then
                DateTextGandHstr = "00/" & MonthText & "/" & YearText
            End If

            If NumOfFunction = 3 Then
                DateTextGandHstr = DayTime & "/" & MonthText & "/" & YearText
            End If
        End If

        ' Callers read u_StrDSizeS as the precision (1, 2 or 3), and DateConvertOk as the sign
        ' that DateTextGandHstr was filled.
        u_StrDSizeS = NumOfFunction
        DateConvertOk = True
    End Sub


    ''' <summary>
    ''' Sums Hebrew letter values: א to ט give 1–9, י to צ give 10–90, and ק to ת give 100–400.
    ''' Final forms count the same as their regular letters. Any other character, such as an
    ''' apostrophe, a digit or a space, adds nothing, and an empty string gives 0.
    ''' </summary>
    Private Function Gematria(ByVal value As String) As Integer

        ' Removes the double quote that marks a Hebrew numeral, as in "תשפ"ד". The loop below
        ' would skip it anyway, because it matches no letter.
        value = Replace(value, """", "")
        Dim rc As Integer
        Dim i As Integer

        Dim ch As String
        For i = 0 To value.Length - 1
            ch = value.Substring(i, 1)
            If ch = "א" Then
                rc = rc + 1
            ElseIf ch = "ב" Then
                rc = rc + 2
            ElseIf ch = "ג" Then
                rc = rc + 3
            ElseIf ch = "ד" Then
                rc = rc + 4
            ElseIf ch = "ה" Then
                rc = rc + 5
            ElseIf ch = "ו" Then
                rc = rc + 6
            ElseIf ch = "ז" Then
                rc = rc + 7
            ElseIf ch = "ח" Then
                rc = rc + 8
            ElseIf ch = "ט" Then
                rc = rc + 9
            ElseIf ch = "י" Then
                rc = rc + 10
            ElseIf ch = "כ" Or ch = "ך" Then
                rc = rc + 20
            ElseIf ch = "ל" Then
                rc = rc + 30
            ElseIf ch = "מ" Or ch = "ם" Then
                rc = rc + 40
            ElseIf ch = "נ" Or ch = "ן" Then
                rc = rc + 50
            ElseIf ch = "ס" Then
                rc = rc + 60
            ElseIf ch = "ע" Then
                rc = rc + 70
            ElseIf ch = "פ" Or ch = "ף" Then
                rc = rc + 80
            ElseIf ch = "צ" Or ch = "ץ" Then
                rc = rc + 90
            ElseIf ch = "ק" Then
                rc = rc + 100
            ElseIf ch = "ר" Then
                rc = rc + 200
            ElseIf ch = "ש" Then
                rc = rc + 300
            ElseIf ch = "ת" Then
                rc = rc + 400

            End If

        Next

        Return rc
    End Function
    ''' <summary>
    ''' Counts every family row by loading the whole tbl_fam table into the shared DataSet. The
    ''' count is stored in MaxFamilyRows.
    ''' </summary>
    Public Sub CheckNumberOfFamilies()



        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ' ds.Clear removes the rows of every table in the shared DataSet, including the rows other
        ' methods left in "users". This is why these methods must not overlap.
        ds.Clear()
        sql = "SELECT * FROM tbl_fam "
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "familys")

        MaxFamilyRows = ds.Tables("familys").Rows.Count


        If con.State = ConnectionState.Open Then
            con.Close()
        End If


    End Sub


    ''' <summary>
    ''' Loads the user whose userid equals u_StrUserId into the u_Str fields. Columns are read by
    ''' position, following the order that updateUserInfo writes.
    ''' </summary>
    Public Sub loadUserInfo()


        '---=======================================================

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If


        ds.Clear()
        ' The query expects exactly one row. If none comes back, Rows(0) raises an
        ' IndexOutOfRangeException, and an empty value in column 13 or 23 makes CInt throw.
        sql = "SELECT * FROM tbl_user where userid = " & u_StrUserId
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "users")

        u_StrFName = ds.Tables("users").Rows(0).Item(1).ToString
        u_StrMName = ds.Tables("users").Rows(0).Item(2).ToString
        u_StrOName = ds.Tables("users").Rows(0).Item(3).ToString
        u_StrBfamName = ds.Tables("users").Rows(0).Item(4).ToString
        u_StrOfamName = ds.Tables("users").Rows(0).Item(5).ToString
        u_StrImaName = ds.Tables("users").Rows(0).Item(6).ToString
        u_StrAbaName = ds.Tables("users").Rows(0).Item(7).ToString


        ' DateCulture reads DateCultureStr and leaves its result in DateCultureStrDateStr. Each of
        ' the four stored dates goes through that pair in turn before the next one overwrites it.
        DateCultureStr = ds.Tables("users").Rows(0).Item(8).ToString
        DateCulture()
        u_StrBurnD = DateCultureStrDateStr

        DateCultureStr = ds.Tables("users").Rows(0).Item(9).ToString
        DateCulture()
        u_StrBritD = DateCultureStrDateStr

        DateCultureStr = ds.Tables("users").Rows(0).Item(10).ToString
        DateCulture()
        u_StrBarD = DateCultureStrDateStr

        DateCultureStr = ds.Tables("users").Rows(0).Item(11).ToString
        DateCulture()
        u_StrEend = DateCultureStrDateStr

        u_StrDSize = ds.Tables("users").Rows(0).Item(22).ToString
        u_StrEndHebD = ds.Tables("users").Rows(0).Item(12).ToString
        u_StrUserDied = CInt(ds.Tables("users").Rows(0).Item(23).ToString)

        u_StrMin = CInt(ds.Tables("users").Rows(0).Item(13).ToString)

        u_StrBurnHebD = ds.Tables("users").Rows(0).Item(14).ToString
        u_strUserInfo1 = ds.Tables("users").Rows(0).Item(15).ToString
        u_strUserInfo2 = ds.Tables("users").Rows(0).Item(24).ToString
        u_strUserInfo3 = ds.Tables("users").Rows(0).Item(25).ToString

        ' A stored "0" in the address, phone or email column counts as empty. updateUserInfo
        ' writes "" for both "0" and "".
        If ds.Tables("users").Rows(0).Item(16).ToString = "0" Then
            u_StrAddress = ""
        Else : u_StrAddress = ds.Tables("users").Rows(0).Item(16).ToString
        End If

        If ds.Tables("users").Rows(0).Item(17).ToString = "0" Then
            u_StrPhone = ""
        Else : u_StrPhone = ds.Tables("users").Rows(0).Item(17).ToString
        End If

        If ds.Tables("users").Rows(0).Item(18).ToString = "0" Then
            u_StrEmail = ""
        Else : u_StrEmail = ds.Tables("users").Rows(0).Item(18).ToString
        End If


        ds.Clear()
        If con.State = ConnectionState.Open Then
            con.Close()
        End If


    End Sub

    ''' <summary>
    ''' Inserts a new tbl_user row from the current u_Str fields, filling the remaining columns with
    ''' fixed defaults, and then refreshes u_StrUserId.
    ''' </summary>
    Public Sub SaveUsersAddNewFamilyInfo()

        Dim cb As OleDb.OleDbCommandBuilder
        Dim row As DataRow


        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        Dim sql As String
        sql = "select * from tbl_user;"

        Dim cmd As New OleDb.OleDbCommand
        With cmd
            .CommandType = CommandType.Text
            .Connection = con
            .CommandText = sql
        End With

        da = New OleDb.OleDbDataAdapter(cmd)

        da.SelectCommand = cmd
        ' The command builder derives the INSERT from the SELECT on the adapter when da.Update
        ' runs. This adapter must stay in da until then.
        cb = New OleDb.OleDbCommandBuilder(da)
        da.Fill(ds, "users")

        ' The row is added before its fields are set. It keeps the Added state, so da.Update
        ' inserts it with the values assigned below.
        row = ds.Tables("users").NewRow()
        ds.Tables("users").Rows.Add(row)

        row("UserBName") = u_StrFName
        row("userBFam") = u_StrBfamName
        row("userOFam") = u_StrOfamName
        row("userima") = u_StrImaName
        row("useraba") = u_StrAbaName
        row("benbat") = u_StrMin

        ' A birth date that IsDate rejects is stored as "11/11/1111". The other date columns get
        ' the same value, so the new row never holds an empty date.
        If IsDate(u_StrBurnD) Then
            row("userDate") = u_StrBurnD
        Else
            row("userDate") = "11/11/1111"
        End If

        row("userOName") = ""
        row("userMName") = ""
        row("userBritD") = "11/11/1111"
        row("userbarD") = "11/11/1111"
        row("userEdate") = "11/11/1111"
        row("userEdateHeb") = ""

        row("userBurndateHeb") = ""

        row("userInfo1") = ""
        row("str1") = ""
        row("str2") = ""
        row("str3") = ""

        row("str4") = "000000000000000000"

        row("var1") = "0"
        row("var2") = "0"
        row("var3") = u_StrDSize
        row("var4") = "0"

        row("userInfo2") = ""
        row("userInfo3") = ""

        da.Update(ds, "users")

        If con.State = ConnectionState.Open Then
            con.Close()
        End If

        ' Must run after da.Update, so that the new row already exists when GetUserID reads the
        ' highest userid.
        GetUserID()
    End Sub
    ''' <summary>
    ''' Sets u_StrUserId to the largest userid in tbl_user. Right after an insert, this is taken to
    ''' be the row just added.
    ''' </summary>
    Private Sub GetUserID()

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        da.Dispose()

        sql = "SELECT TOP 1 * FROM tbl_user ORDER BY userid DESC"
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "users")

        u_StrUserId = CInt(ds.Tables("users").Rows(0).Item(0).ToString)

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub
    ''' <summary>
    ''' Writes the u_Str fields back into the loaded row by column position. Column 19 gets u_str4,
    ''' which loadUserInfo does not read.
    ''' </summary>
    Public Sub updateUserInfo()

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_user where userid = " & u_StrUserId
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "users")
        Dim cb As OleDb.OleDbCommandBuilder

        Dim rowindex As Integer = 0


        ds.Tables("users").Rows(rowindex).Item(1) = u_StrFName 'userBname
        ds.Tables("users").Rows(rowindex).Item(2) = u_StrMName 'userMname
        ds.Tables("users").Rows(rowindex).Item(3) = u_StrOName 'userOname
        ds.Tables("users").Rows(rowindex).Item(4) = u_StrBfamName 'userBFamname
        ds.Tables("users").Rows(rowindex).Item(5) = u_StrOfamName 'userOFamname
        ds.Tables("users").Rows(rowindex).Item(6) = u_StrImaName 'userimaname
        ds.Tables("users").Rows(rowindex).Item(7) = u_StrAbaName 'userAbaname
        ds.Tables("users").Rows(rowindex).Item(13) = u_StrMin 'Min

        ds.Tables("users").Rows(rowindex).Item(15) = u_strUserInfo1 'str1
        ds.Tables("users").Rows(rowindex).Item(24) = u_strUserInfo2
        ds.Tables("users").Rows(rowindex).Item(25) = u_strUserInfo3

        ds.Tables("users").Rows(rowindex).Item(8) = u_StrBurnD 'userDate
        ds.Tables("users").Rows(rowindex).Item(9) = u_StrBritD 'userBritD
        ds.Tables("users").Rows(rowindex).Item(10) = u_StrBarD 'userbarD
        ds.Tables("users").Rows(rowindex).Item(11) = u_StrEend 'userEdate

        ds.Tables("users").Rows(rowindex).Item(22) = u_StrDSize 'var1-Words Size

        ds.Tables("users").Rows(rowindex).Item(12) = u_StrEndHebD 'userEdateHeb
        ds.Tables("users").Rows(rowindex).Item(14) = u_StrBurnHebD 'userBurndateHeb

        ds.Tables("users").Rows(rowindex).Item(19) = u_str4 'str4 last date Update str4 status

        ds.Tables("users").Rows(rowindex).Item(23) = u_StrUserDied  'var4-User Died

        ' Turns "0" or "" into an empty column, matching how loadUserInfo reads these three
        ' columns.
        If u_StrAddress = "0" Or u_StrAddress = "" Then
            ds.Tables("users").Rows(rowindex).Item(16) = "" 'useraddress
        Else : ds.Tables("users").Rows(rowindex).Item(16) = u_StrAddress 'useraddress
        End If

        If u_StrPhone = "0" Or u_StrPhone = "" Then
            ds.Tables("users").Rows(rowindex).Item(17) = "" 'userphone
        Else : ds.Tables("users").Rows(rowindex).Item(17) = u_StrPhone 'userphone
        End If

        If u_StrEmail = "0" Or u_StrEmail = "" Then
            ds.Tables("users").Rows(rowindex).Item(18) = "" 'useremail
        Else : ds.Tables("users").Rows(rowindex).Item(18) = u_StrEmail 'useremail
        End If

        ' The builder produces the UPDATE from the SELECT * on da. It needs the key column of
        ' tbl_user to appear in that result to find the row.
        cb = New OleDb.OleDbCommandBuilder(da)
        da.Update(ds, "users")


        If con.State = ConnectionState.Open Then
            con.Close()
        End If

    End Sub
    ''' <summary>
    ''' Writes back only the first-name column and column 13, leaving every other column as stored.
    ''' </summary>
    Public Sub updateUserNameAndMin()

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_user where userid = " & u_StrUserId
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "users")
        Dim cb As OleDb.OleDbCommandBuilder

        Dim rowindex As Integer = 0
        ds.Tables("users").Rows(rowindex).Item(1) = u_StrFName 'userBname
        ds.Tables("users").Rows(rowindex).Item(13) = u_StrMin 'Min

        cb = New OleDb.OleDbCommandBuilder(da)
        da.Update(ds, "users")


        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub
    ''' <summary>
    ''' An id of 0 means no family is selected, so nothing is loaded.
    ''' </summary>
    Public Sub loadFamilyInfo()
        If m_StrFamId = 0 Then Exit Sub


        If con.State = ConnectionState.Closed Then
            con.Open()
        End If


        ds.Clear()
        sql = "SELECT * FROM tbl_fam where famid = " & m_StrFamId
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "familys")

        MaxRows = ds.Tables("familys").Rows.Count

        ' If the id is not found, it is reset to 0, so later calls treat it as no family.
        If MaxRows = 0 Then
            m_StrFamId = 0
            Exit Sub
        End If

        m_StrAbaName = ds.Tables("familys").Rows(0).Item(2).ToString
        m_StrImaName = ds.Tables("familys").Rows(0).Item(3).ToString
        m_StrFamName = ds.Tables("familys").Rows(0).Item(1).ToString
        m_StrImaFamName = ds.Tables("familys").Rows(0).Item(4).ToString
        m_StrDSize = ds.Tables("familys").Rows(0).Item(19).ToString
        m_StrWedDate = ds.Tables("familys").Rows(0).Item(5)


        ' The wedding date also goes through DateCulture, while m_StrWedDate keeps the raw column
        ' value.
        DateCultureStr = ds.Tables("familys").Rows(0).Item(5).ToString
        DateCulture()
        m_StrWedDateStr = DateCultureStrDateStr

        ' Cuts the text to the precision recorded in column 19. On a 00/00/0000-shaped string,
        ' Mid(7, 4) keeps the four year digits, and Mid(4, 7) keeps the middle part with the year.
        If m_StrDSize = "4" Or m_StrDSize = "1" Then
            m_StrWedDateStr = Mid(m_StrWedDateStr, 7, 4)
        End If
        If m_StrDSize = "6" Or m_StrDSize = "2" Then
            m_StrWedDateStr = Mid(m_StrWedDateStr, 4, 7)
        End If

        m_StrChildNum = CInt(ds.Tables("familys").Rows(0).Item(6).ToString)

        m_StrWedDateHebNum = ds.Tables("familys").Rows(0).Item(7).ToString

        m_StrAbaGaros = CInt(ds.Tables("familys").Rows(0).Item(9).ToString)
        m_StrImaGrosa = CInt(ds.Tables("familys").Rows(0).Item(10).ToString)
        m_StrShowBothFamName = CInt(ds.Tables("familys").Rows(0).Item(11).ToString)

        If ds.Tables("familys").Rows(0).Item(13).ToString = "" Or ds.Tables("familys").Rows(0).Item(13).ToString = "0" Then
            m_StrWedDateHeb = ""
        Else : m_StrWedDateHeb = ds.Tables("familys").Rows(0).Item(13).ToString
        End If

        ShowGarosChild = False
        ShowGrosaChild = False


        ' Column 8 is a bit-like code: "1" sets ShowGarosChild, "2" sets ShowGrosaChild, and "3"
        ' sets both. Any other value leaves both False.
        If ds.Tables("familys").Rows(0).Item(8).ToString = "1" Then
            ShowGarosChild = True
        End If
        If ds.Tables("familys").Rows(0).Item(8).ToString = "2" Then
            ShowGrosaChild = True
        End If
        If ds.Tables("familys").Rows(0).Item(8).ToString = "3" Then
            ShowGarosChild = True
            ShowGrosaChild = True
        End If

        ' Only "9", "1" and "2" are kept from column 12. Every other value falls back to "0".
        m_strParentDivorce = "0"
        If ds.Tables("familys").Rows(0).Item(12).ToString = "9" Then
            m_strParentDivorce = "9"
        End If
        If ds.Tables("familys").Rows(0).Item(12).ToString = "1" Then
            m_strParentDivorce = "1"
        End If
        If ds.Tables("familys").Rows(0).Item(12).ToString = "2" Then
            m_strParentDivorce = "2"

        End If


        If ds.Tables("familys").Rows(0).Item(14).ToString <> "0" Or ds.Tables("familys").Rows(0).Item(14).ToString <> "" Then
            m_strParentDivorceDate = ds.Tables("familys").Rows(0).Item(14).ToString
        End If

        ' Column 16 chooses the joining word used between names: "0" gives the Hebrew " ו", and
        ' any other value gives " and ".
        If ds.Tables("familys").Rows(0).Item(16).ToString = "0" Then
            m_strLang = " ו"
        Else : m_strLang = " and "
        End If

        ' Column 18 maps "1" to "Father" and "2" to "Mother". Every other value leaves "Non".
        m_StrParentOneSet = "Non"

        If ds.Tables("familys").Rows(0).Item(18).ToString = "1" Then
            m_StrParentOneSet = "Father"
        End If
        If ds.Tables("familys").Rows(0).Item(18).ToString = "2" Then
            m_StrParentOneSet = "Mother"
        End If

        If con.State = ConnectionState.Open Then
            con.Close()
        End If

    End Sub


End Module
