' Collects the person and family dates from tbl_user and tbl_fam that fall in the month or Hebrew
' date window being viewed, and appends them to shared parallel arrays. Each row can yield English
' events, matched by month against DateMEvent, and Hebrew events, matched as four-character keys
' against StartD and EndD; these are tagged EngBirth, EngEnd, HebBirth, HebEnd, EngWed or HebWed.
' Each event goes into bucket 0 and one type bucket (1 to 4), with a "today" flag, a day offset
' and a year count. Callers must set DateMEvent, DateYEvent, DateD, StartD, EndD, CurrentD,
' HebDateNumOfDays, aLang and EventMonthPlusStus first, and must reset UserDateMonthEventMax
' themselves, because the routine only ever appends. DateCulture is driven through the shared
' DateCultureStr and its DateCultureStrDate/DateCultureStrDateStr outputs.
Partial Module varaiables

    Private Sub CheckEventsByMonthDate()
        ' With no month or year the routine returns before touching the offset, the connection or
        ' any bucket.
        If DateMEvent = "" Or DateYEvent = "" Then
            Exit Sub
        End If
        ' DaysInMonth converts both strings implicitly, so year "2024" and month "02" give 29; a
        ' non-numeric value raises here. The count is kept as a string and turned back into a
        ' number by the additions below.
        Dim StrMonth As String = DateTime.DaysInMonth(DateYEvent, DateMEvent)
        ' EngMonthDaysNumberCount carries across calls: "Plus" adds the viewed month's length,
        ' "Minus" subtracts it, and "Non" resets it to 0. Any other status leaves it unchanged. It
        ' is the day offset added to every English event's distance from DateD.
        If EventMonthPlusStus = "Plus" Then
            EngMonthDaysNumberCount = EngMonthDaysNumberCount + StrMonth
        End If
        If EventMonthPlusStus = "Minus" Then
            EngMonthDaysNumberCount = EngMonthDaysNumberCount - StrMonth
        End If
        If EventMonthPlusStus = "Non" Then
            EngMonthDaysNumberCount = 0
        End If

        ' The connection and dataset are shared module state. The dataset is cleared so that
        ' "users" holds only this query's rows.
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()

        sql = "SELECT * FROM tbl_user"
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "users")
        ' MaxRows is the shared row counter, reused for the family table further down.
        MaxRows = ds.Tables("users").Rows.Count
        Dim m As Integer
        Dim i As Integer
        For m = 0 To MaxRows - 1
            ' When column 23 equals 1, only the English birth block is skipped; the English end
            ' block below still runs for the row.
            If ds.Tables("users").Rows(m).Item(23) = 1 Then
                GoTo 88010
            End If
            ' A leading 4, 6, 1 or 2 in column 22 also skips just the English birth block. An
            ' empty column gives an empty checkE and is not skipped.
            Dim checkE As String = Mid((ds.Tables("users").Rows(m).Item(22)).ToString, 1, 1)
            If checkE = "4" Or checkE = "6" Or checkE = "1" Or checkE = "2" Then
                GoTo 88010
            End If
            '(1) Start Eng Date Birth
            '******************************************************************************
            DateCultureStr = ds.Tables("users").Rows(m).Item(8)
            ' DateCulture reads DateCultureStr and leaves its result in shared fields, so it has
            ' to run before DateCultureStrDate is read.
            DateCulture()
            u_StrBurnD = DateCultureStrDate
            ' Column 8 goes through an implicit conversion to Date, so a value that cannot convert
            ' raises here and stops the whole scan.
            Dim BirthEmg As Date = ds.Tables("users").Rows(m).Item(8)
            ' The escaped slashes keep "/" as the separator under every culture, so the Mid
            ' positions below always hold: characters 1–2 are the day, 4–5 the month and 7–10 the
            ' year.
            Dim StringBirthEmg As String = BirthEmg.ToString("dd\/MM\/yyyy")
            ' Dates that format to this value are never listed.
            If StringBirthEmg = "11/11/1111" Then : GoTo 88010
            End If
            ' Only the month is compared, so the year does not matter here. DateMEvent must be two
            ' characters, such as "03", for a match.
            If Mid(StringBirthEmg, 4, 2) <> DateMEvent Then : GoTo 88010
            End If
            ' The loop places the event into buckets 0 and 1 only; the GoTo skips every other
            ' index. The other blocks use the same pattern: EngEnd goes to 0 and 3, HebBirth to 0
            ' and 2, HebEnd to 0 and 4, EngWed to 0 and 1, and HebWed to 0 and 2.
            For i = 0 To 4
                If i = 2 Or i = 3 Or i = 4 Then : GoTo 88011
                End If
                ' The counter is increased before the slot is written, so each bucket's count is
                ' also the index of its newest entry. All the parallel arrays for one event share
                ' that (bucket, index) pair.
                UserDateMonthEventMax(i) = (UserDateMonthEventMax(i) + 1)
                UserDateMonthEventType(i, UserDateMonthEventMax(i)) = "EngBirth"
                UserDateMonthId(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(0)
                UserDateMonthUName(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(1)
                UserDateMonthFName(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(4)
                UserDateMonthMin(i, UserDateMonthEventMax(i)) = ""
                ' Column 13 values "1" and "0" choose a label for the current aLang: the Hebrew
                ' pair for "Heb", M/F for "Eng". Any other value or language leaves the label
                ' empty.
                If ds.Tables("users").Rows(m).Item(13) = "1" Then
                    If aLang = "Heb" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "בן"
                    End If
                    If aLang = "Eng" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "M"
                    End If
                End If
                If ds.Tables("users").Rows(m).Item(13) = "0" Then
                    If aLang = "Heb" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "בת"
                    End If
                    If aLang = "Eng" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "F"
                    End If
                End If
                UserDateMonthMother(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(6)
                UserDateMonthFather(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(7)
                UserDateMonthDate(i, UserDateMonthEventMax(i)) = StringBirthEmg
                ' The sort key reorders the date as yyyyMMdd, so 05/03/1980 becomes "19800305".
                UserDateMonthDateNumber(i, UserDateMonthEventMax(i)) = Mid(StringBirthEmg, 7, 4) & Mid(StringBirthEmg, 4, 2) & Mid(StringBirthEmg, 1, 2)
                Dim aDate1 = UserDateMonthDateNumber(i, UserDateMonthEventMax(i))
                ' The today flag compares ddMM strings, so DateD must also be a two-character day.
                ' With DateD "05" and DateMEvent "03", a 05/03/1980 date is flagged "True".
                If (Mid(StringBirthEmg, 1, 2) & Mid(StringBirthEmg, 4, 2)) = ((DateD) & (DateMEvent)) Then
                    UserDateMonthDateToday(i, UserDateMonthEventMax(i)) = "True"
                Else
                    UserDateMonthDateToday(i, UserDateMonthEventMax(i)) = "False"
                End If
                ' Days until the event = event day − DateD + month offset. With the event on day
                ' 15, DateD "10" and an offset of 0 this gives 5. With an offset of 31 and the
                ' event on day 5 it gives 26.
                UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(CDbl(Mid(StringBirthEmg, 1, 2)) - CDbl(DateD) + EngMonthDaysNumberCount)
                ' The year count is the viewed year minus the stored year, so a 1980 date viewed
                ' in 2024 gives 44.
                UserDateMonthDateNumYears(i, UserDateMonthEventMax(i)) = CStr(CDbl(DateYEvent) - CDbl(Mid(StringBirthEmg, 7, 4)))
88011:
            Next
88010:
'******************************************************************************
'(1) End --Eng Date Birth

'******************************************************************************
'(2) Start Eng Date end
            '******************************************************************************
            Dim EndEmg As Date = ds.Tables("users").Rows(m).Item(11)
            ' Column 11 goes through the same formatting and month filter as the birth date above.
            ' This block has no column 23 or column 22 check.
            Dim StringBEndEmg As String = EndEmg.ToString("dd\/MM\/yyyy")
            If StringBEndEmg = "11/11/1111" Then : GoTo 88020
            End If
            If Mid(StringBEndEmg, 4, 2) <> DateMEvent Then : GoTo 88020
            End If
            For i = 0 To 4
                If i = 2 Or i = 1 Or i = 4 Then : GoTo 88021
                End If
                UserDateMonthEventMax(i) = (UserDateMonthEventMax(i) + 1)
                UserDateMonthEventType(i, UserDateMonthEventMax(i)) = "EngEnd"
                UserDateMonthId(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(0)
                UserDateMonthUName(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(1)
                UserDateMonthFName(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(4)
                UserDateMonthMin(i, UserDateMonthEventMax(i)) = ""
                If ds.Tables("users").Rows(m).Item(13) = "1" Then
                    If aLang = "Heb" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "בן"
                    End If
                    If aLang = "Eng" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "M"
                    End If
                End If
                If ds.Tables("users").Rows(m).Item(13) = "0" Then
                    If aLang = "Heb" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "בת"
                    End If
                    If aLang = "Eng" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "F"
                    End If
                End If
                UserDateMonthMother(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(6)
                UserDateMonthFather(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(7)
                UserDateMonthDate(i, UserDateMonthEventMax(i)) = StringBEndEmg
                UserDateMonthDateNumber(i, UserDateMonthEventMax(i)) = Mid(StringBEndEmg, 7, 4) & Mid(StringBEndEmg, 4, 2) & Mid(StringBEndEmg, 1, 2)
                If (Mid(StringBEndEmg, 1, 2) & Mid(StringBEndEmg, 4, 2)) = ((DateD) & (DateMEvent)) Then
                    UserDateMonthDateToday(i, UserDateMonthEventMax(i)) = "True"
                Else
                    UserDateMonthDateToday(i, UserDateMonthEventMax(i)) = "False"
                End If
                ' The day offset uses the same formula as the English birth block.
                UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(CDbl(Mid(StringBEndEmg, 1, 2)) - CDbl(DateD) + EngMonthDaysNumberCount)
                UserDateMonthDateNumYears(i, UserDateMonthEventMax(i)) = CStr(CDbl(DateYEvent) - CDbl(Mid(StringBEndEmg, 7, 4)))
88021:
            Next
88020:
            '(2) End --Eng Date end

            If ds.Tables("users").Rows(m).Item(23) = 1 Then
                GoTo 88030
            End If
            ' An empty column 19 skips both Hebrew blocks and moves on to the next user.
            If ds.Tables("users").Rows(m).Item(19).ToString = "" Then
                GoTo 88111
            End If
            '******************************************************************************
            '******************************************************************************
            '(3) Start Heb Date Birth
            If Mid(ds.Tables("users").Rows(m).Item(19), 1, 9) = "000000000" Then
                GoTo 88030
            End If

            ' checkD joins characters 6–7 and 8–9 into a four-character key. Because every key has
            ' the same width, the string comparisons below order the keys the same way numbers
            ' would.
            checkD = Mid(ds.Tables("users").Rows(m).Item(19), 6, 2) & Mid(ds.Tables("users").Rows(m).Item(19), 8, 2)
            If Mid(StartD, 1, 2) <> "12" And (checkD < StartD Or checkD > EndD) Then : GoTo 88030
            End If
            ' A StartD beginning with "12" opens a window that wraps past the year end. With
            ' StartD "1215" and EndD "0110", the key "1220" passes the first test, "0105" passes
            ' the second, and "0601" fails all three.
            If (Mid(StartD, 1, 2) = "12" And (checkD > StartD And checkD < "1231")) Or (checkD > "0101" And checkD < EndD) Or (Not (Mid(StartD, 1, 2) = "12") And checkD > StartD And checkD < EndD) Then
            Else
                GoTo 88030
            End If
            '(3) Start Heb Date Birth
            '******************************************************************************
            For i = 0 To 4
                If i = 1 Or i = 3 Or i = 4 Then : GoTo 88031
                End If
                UserDateMonthEventMax(i) = (UserDateMonthEventMax(i) + 1)
                UserDateMonthEventType(i, UserDateMonthEventMax(i)) = "HebBirth"
                UserDateMonthId(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(0)
                UserDateMonthUName(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(1)
                UserDateMonthFName(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(4)
                UserDateMonthMin(i, UserDateMonthEventMax(i)) = ""
                If ds.Tables("users").Rows(m).Item(13) = "1" Then
                    If aLang = "Heb" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "בן"
                    End If
                    If aLang = "Eng" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "M"
                    End If
                End If
                If ds.Tables("users").Rows(m).Item(13) = "0" Then
                    If aLang = "Heb" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "בת"
                    End If
                    If aLang = "Eng" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "F"
                    End If
                End If
                UserDateMonthMother(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(6)
                UserDateMonthFather(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(7)
                ' The display text comes from column 14, and the sort key is the raw first nine
                ' characters of column 19.
                UserDateMonthDate(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(14)
                UserDateMonthDateNumber(i, UserDateMonthEventMax(i)) = Mid(ds.Tables("users").Rows(m).Item(19), 1, 9)
                ' The today flag needs an exact four-character match between checkD and CurrentD.
                If checkD = CurrentD Then
                    UserDateMonthDateToday(i, UserDateMonthEventMax(i)) = "True"
                Else
                    UserDateMonthDateToday(i, UserDateMonthEventMax(i)) = "False"
                End If
                Dim aH As Integer
                Dim aD As Integer
                Dim cH As Integer
                Dim cD As Integer
                ' The first pair of each key is the leading group (aD, cD) and the second pair
                ' holds the days (aH, cH). The distance is a plain difference when the leading
                ' groups match, and HebDateNumOfDays is added or taken off when they differ.
                aH = CInt(Mid(checkD, 3, 2))
                aD = CInt(Mid(checkD, 1, 2))
                cH = CInt(Mid(CurrentD, 3, 2))
                cD = CInt(Mid(CurrentD, 1, 2))
                ' With checkD "0705", CurrentD "0628" and HebDateNumOfDays 30, the result is 5 +
                ' 30 − 28 = 7. With checkD "0525" and CurrentD "0603", it is 25 − 30 − 3 = −8.
                If checkD > CurrentD Then
                    If aD = cD Then
                        UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(aH - cH)
                    Else
                        UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(aH + HebDateNumOfDays - cH)
                    End If
                End If
                If checkD < CurrentD Then
                    If aD = cD Then
                        UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(aH - cH)
                    Else
                        UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(aH - HebDateNumOfDays - cH)
                    End If
                End If
                If checkD = CurrentD Then
                    UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(0)
                End If
                ' The year count comes from the Gregorian column 8, not the Hebrew key. It takes
                ' characters 7–10 of the string DateCulture leaves in DateCultureStrDateStr.
                DateCultureStr = ds.Tables("users").Rows(m).Item(8)
                DateCulture()
                UserDateMonthDateNumYears(i, UserDateMonthEventMax(i)) = CStr(CDbl(DateYEvent) - CDbl(Mid(DateCultureStrDateStr, 7, 4)))
88031:
            Next
88030:
'******************************************************************************
'******************************************************************************
            '(3) End --Heb Date Birth


            '(4) Start Heb Date End
            If ds.Tables("users").Rows(m).Item(19).ToString = "" Then
                GoTo 88111
            End If
            ' Mid starts at character 10 of column 19, so only that tail is compared with nine
            ' zeros; a match skips the Hebrew end event.
            If Mid(ds.Tables("users").Rows(m).Item(19), 10, 18) = "000000000" Then
                GoTo 88040
            End If
            ' The Hebrew end key is built from characters 15–16 and 17–18 and filtered with the
            ' same window tests as the birth key.
            checkD = Mid(ds.Tables("users").Rows(m).Item(19), 15, 2) & Mid(ds.Tables("users").Rows(m).Item(19), 17, 2)
            If Mid(StartD, 1, 2) <> "12" And (checkD < StartD Or checkD > EndD) Then : GoTo 88040
            End If
            If (Mid(StartD, 1, 2) = "12" And (checkD > StartD And checkD < "1231")) Or (checkD > "0101" And checkD < EndD) Or (Not (Mid(StartD, 1, 2) = "12") And checkD > StartD And checkD < EndD) Then
            Else
                GoTo 88040
            End If

            For i = 0 To 4
                If i = 1 Or i = 3 Or i = 2 Then : GoTo 88041
                End If
                UserDateMonthEventMax(i) = (UserDateMonthEventMax(i) + 1)
                UserDateMonthEventType(i, UserDateMonthEventMax(i)) = "HebEnd"
                UserDateMonthId(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(0)
                UserDateMonthUName(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(1)
                UserDateMonthFName(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(4)
                UserDateMonthMin(i, UserDateMonthEventMax(i)) = ""
                If ds.Tables("users").Rows(m).Item(13) = "1" Then
                    If aLang = "Heb" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "בן"
                    End If
                    If aLang = "Eng" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "M"
                    End If
                End If
                If ds.Tables("users").Rows(m).Item(13) = "0" Then
                    If aLang = "Heb" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "בת"
                    End If
                    If aLang = "Eng" Then : UserDateMonthMin(i, UserDateMonthEventMax(i)) = "F"
                    End If
                End If
                UserDateMonthMother(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(6)
                UserDateMonthFather(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(7)
                ' The display text comes from column 12, and the sort key is everything from
                ' character 10 of column 19 onward.
                UserDateMonthDate(i, UserDateMonthEventMax(i)) = ds.Tables("users").Rows(m).Item(12)
                UserDateMonthDateNumber(i, UserDateMonthEventMax(i)) = Mid(ds.Tables("users").Rows(m).Item(19), 10, 18)
                If checkD = CurrentD Then
                    UserDateMonthDateToday(i, UserDateMonthEventMax(i)) = "True"
                Else
                    UserDateMonthDateToday(i, UserDateMonthEventMax(i)) = "False"
                End If
                Dim aH As Integer
                Dim aD As Integer
                Dim cH As Integer
                Dim cD As Integer
                aH = CInt(Mid(checkD, 3, 2))
                aD = CInt(Mid(checkD, 1, 2))
                cH = CInt(Mid(CurrentD, 3, 2))
                cD = CInt(Mid(CurrentD, 1, 2))
                If checkD > CurrentD Then
                    If aD = cD Then
                        UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(aH - cH)
                    Else
                        UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(aH + HebDateNumOfDays - cH)
                    End If
                End If
                If checkD < CurrentD Then
                    If aD = cD Then
                        UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(aH - cH)
                    Else
                        UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(aH - HebDateNumOfDays - cH)
                    End If
                End If
                If checkD = CurrentD Then
                    UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(0)
                End If
                ' The year count here comes from column 11 through DateCulture, using the same
                ' character positions as the birth block.
                DateCultureStr = ds.Tables("users").Rows(m).Item(11)
                DateCulture()
                UserDateMonthDateNumYears(i, UserDateMonthEventMax(i)) = CStr(CDbl(DateYEvent) - CDbl(Mid(DateCultureStrDateStr, 7, 4)))
88041:
            Next
88040:
88111:
        Next
        ' The connection is closed before the family query. Fill opens and closes a closed
        ' connection on its own, so the second query still reads.
        If con.State = ConnectionState.Open Then
            con.Close()
        End If

        ' Clearing the dataset drops the "users" rows before "family" is loaded.
        ds.Clear()
        sql = "SELECT * FROM tbl_fam"
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "family")
        MaxRows = ds.Tables("family").Rows.Count
        For m = 0 To MaxRows - 1
            ' A positive column 17 jumps to 88222, which falls through to 88220. That skips the
            ' English wedding event, but the row is still checked for a Hebrew one.
            If ds.Tables("family").Rows(m).Item(17) > 0 Then
                GoTo 88222
            End If

            ' DateCulture runs on column 5 and its result goes into u_StrBurnD before the sentinel
            ' and month checks, so this happens even for rows that are then skipped.
            DateCultureStr = CStr(ds.Tables("family").Rows(m).Item(5))
            DateCulture()
            u_StrBurnD = DateCultureStrDate
            Dim BirthEmg As Date = ds.Tables("family").Rows(m).Item(5)
            Dim StringBEmg As String = BirthEmg.ToString("dd\/MM\/yyyy")
            ' The sentinel date and the month filter work as in the user blocks.
            If StringBEmg = "11/11/1111" Then : GoTo 88220
            End If
            If Mid(StringBEmg, 4, 2) <> DateMEvent Then : GoTo 88220
            End If
            If ds.Tables("family").Rows(m).Item(17) <> 0 Then
                GoTo 88220
            End If
            For i = 0 To 4
                If i = 2 Or i = 3 Or i = 4 Then : GoTo 88227
                End If
                UserDateMonthEventMax(i) = (UserDateMonthEventMax(i) + 1)
                UserDateMonthEventType(i, UserDateMonthEventMax(i)) = "EngWed"
                UserDateMonthId(i, UserDateMonthEventMax(i)) = ds.Tables("family").Rows(m).Item(0)
                ' Family events have no user name or gender label. Columns 1, 3 and 2 fill the
                ' family-name, mother and father slots.
                UserDateMonthUName(i, UserDateMonthEventMax(i)) = ""
                UserDateMonthFName(i, UserDateMonthEventMax(i)) = ds.Tables("family").Rows(m).Item(1)
                UserDateMonthMin(i, UserDateMonthEventMax(i)) = ""
                UserDateMonthMother(i, UserDateMonthEventMax(i)) = ds.Tables("family").Rows(m).Item(3)
                UserDateMonthFather(i, UserDateMonthEventMax(i)) = ds.Tables("family").Rows(m).Item(2)
                UserDateMonthDate(i, UserDateMonthEventMax(i)) = StringBEmg
                UserDateMonthDateNumber(i, UserDateMonthEventMax(i)) = Mid(StringBEmg, 7, 4) & Mid(StringBEmg, 4, 2) & Mid(StringBEmg, 1, 2)
                If (Mid(StringBEmg, 1, 2) & Mid(StringBEmg, 4, 2)) = ((DateD) & (DateMEvent)) Then
                    UserDateMonthDateToday(i, UserDateMonthEventMax(i)) = "True"
                Else
                    UserDateMonthDateToday(i, UserDateMonthEventMax(i)) = "False"
                End If
                ' The day offset and year count use the same formulas as the English user events.
                UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(CDbl(Mid(StringBEmg, 1, 2)) - CDbl(DateD) + EngMonthDaysNumberCount)
                UserDateMonthDateNumYears(i, UserDateMonthEventMax(i)) = CStr(CDbl(DateYEvent) - CDbl(Mid(StringBEmg, 7, 4)))
88227:
            Next
88222:

88220:
            ' An empty or all-zero column 7 skips the Hebrew wedding event.
            If ds.Tables("family").Rows(m).Item(7).ToString = "" Then
                GoTo 88210
            End If
            ' Family Hebrew dates are nine characters, like the blocks of column 19 in tbl_user;
            ' checkD comes from characters 6–9.
            If ds.Tables("family").Rows(m).Item(7) = "000000000" Then
                GoTo 88210
            End If


            ' The key is built from characters 6–9 of column 7, the same positions as the user
            ' Hebrew birth key.
            checkD = Mid(ds.Tables("family").Rows(m).Item(7), 6, 2) & Mid(ds.Tables("family").Rows(m).Item(7), 8, 2)
            ' The family window uses its own tests. A non-wrapping window excludes both ends, so a
            ' key equal to StartD or EndD is dropped.
            If Mid(StartD, 1, 2) <> "12" And (checkD <= StartD Or checkD >= EndD) Then : GoTo 88210
            End If
            ' For a window that wraps the year end, a key is kept if it is greater than StartD, or
            ' if it falls strictly between "0101" and EndD.
            If Mid(StartD, 1, 2) = "12" And Not (checkD > StartD Or (checkD > "0101" And checkD < EndD)) Then : GoTo 88210
            End If
            For i = 0 To 4
                If i = 1 Or i = 3 Or i = 4 Then : GoTo 88226
                End If
                UserDateMonthEventMax(i) = (UserDateMonthEventMax(i) + 1)
                UserDateMonthEventType(i, UserDateMonthEventMax(i)) = "HebWed"
                UserDateMonthId(i, UserDateMonthEventMax(i)) = ds.Tables("family").Rows(m).Item(0)
                UserDateMonthUName(i, UserDateMonthEventMax(i)) = ""
                UserDateMonthFName(i, UserDateMonthEventMax(i)) = ds.Tables("family").Rows(m).Item(1)
                UserDateMonthMin(i, UserDateMonthEventMax(i)) = ""
                UserDateMonthMother(i, UserDateMonthEventMax(i)) = ds.Tables("family").Rows(m).Item(3)
                UserDateMonthFather(i, UserDateMonthEventMax(i)) = ds.Tables("family").Rows(m).Item(2)
                ' Column 13 is the display text and the raw column 7 value is the sort key.
                UserDateMonthDate(i, UserDateMonthEventMax(i)) = ds.Tables("family").Rows(m).Item(13)
                UserDateMonthDateNumber(i, UserDateMonthEventMax(i)) = ds.Tables("family").Rows(m).Item(7)
                If checkD = CurrentD Then
                    UserDateMonthDateToday(i, UserDateMonthEventMax(i)) = "True"
                Else
                    UserDateMonthDateToday(i, UserDateMonthEventMax(i)) = "False"
                End If
                Dim aH As Integer
                Dim aD As Integer
                Dim cH As Integer
                Dim cD As Integer
                aH = CInt(Mid(checkD, 3, 2))
                aD = CInt(Mid(checkD, 1, 2))
                cH = CInt(Mid(CurrentD, 3, 2))
                cD = CInt(Mid(CurrentD, 1, 2))
                ' The day distance follows the same leading-group rule and HebDateNumOfDays
                ' adjustment as the user Hebrew events.
                If checkD > CurrentD Then
                    If aD = cD Then
                        UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(aH - cH)
                    Else
                        UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(aH + HebDateNumOfDays - cH)
                    End If
                End If
                If checkD < CurrentD Then
                    If aD = cD Then
                        UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(aH - cH)
                    Else
                        UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(aH - HebDateNumOfDays - cH)
                    End If
                End If
                If checkD = CurrentD Then
                    UserDateMonthDateInDays(i, UserDateMonthEventMax(i)) = CStr(0)
                End If
                ' The year count is taken from column 5 through DateCulture, at characters 7–10.
                DateCultureStr = ds.Tables("family").Rows(m).Item(5)
                DateCulture()
                UserDateMonthDateNumYears(i, UserDateMonthEventMax(i)) = CStr(CDbl(DateYEvent) - CDbl(Mid(DateCultureStrDateStr, 7, 4)))
88226:
            Next
88210:

        Next
        ' The connection is closed only if it is still open.
        If con.State = ConnectionState.Open Then
            con.Close()
        End If

    End Sub

End Module
