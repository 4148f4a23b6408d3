Imports System.Globalization
Imports System.Threading
Imports FamilyBookPro

''' <summary>
''' Hebrew dates checked against System.Globalization.HebrewCalendar: both conversions, the numbers
''' that HebrewDateToNumber builds through the Hebrew-date helpers, the month's events and the one-time repairs.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class HebrewDateTests

    ''' <summary>
    ''' Reference calendar that Expected reads year, month and day from, so each expected number is
    ''' worked out apart from the code under test.
    ''' </summary>
    Private ReadOnly cal As New HebrewCalendar

    ''' <summary>
    ''' The code under test keeps its inputs and results in shared globals. Each test therefore
    ''' starts from the he-IL culture, a date order read again from that culture, a cleared error
    ''' flag and the Hebrew language. Tests that switch culture are put back here before the next
    ''' one runs.
    ''' </summary>
    <SetUp>
    Public Sub SetUp()
        ' The culture is set first because GetSystemDateFormat reads the date order from the
        ' current culture, as the fr-BE and de-DE tests check.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("he-IL")
        GetSystemDateFormat()
        dateHebMsgError = False
        aLang = "Heb"
    End Sub

    ''' <summary>The number HebrewDateToNumber should give: year without thousands, month code, day.</summary>
    Private Function Expected(ByVal d As Date) As String
        Dim y As Integer = cal.GetYear(d), m As Integer = cal.GetMonth(d)
        Dim code As String = Format(m, "000")
        If cal.IsLeapYear(y) And m >= 6 Then code = If(m = 6, "106", If(m = 7, "206", Format(m - 1, "000")))
        Return Format(y - 5000, "0000") & code & Format(cal.GetDayOfMonth(d), "00")
    End Function

    ''' <summary>
    ''' Hands the text to HebrewDateToNumber through StrHebrewDateString and reads the number back
    ''' from FullHeberewDateNumber, the globals that method works on.
    ''' </summary>
    Private Function Number(ByVal hebrew As String) As String
        StrHebrewDateString = hebrew
        HebrewDateToNumber()
        Return FullHeberewDateNumber
    End Function

    ''' <summary>
    ''' The output and the error flag are cleared first so a result left by an earlier call can't
    ''' pass for this one; a raised flag comes back as "error".
    ''' </summary>
    Private Function HtoG(ByVal hebrew As String) As String
        DateTextGandH = hebrew : DateTextGandHstr = "" : dateHebMsgError = False
        DateHtoGFunction()
        Return If(dateHebMsgError, "error", DateTextGandHstr)
    End Function

    ''' <summary>
    ''' Converts each date to Hebrew and back, in a day-first culture and a month-first one. The
    ''' Hebrew label is checked through HebrewDateToNumber against HebrewCalendar, so its wording
    ''' needn't be spelt out. The dates include days in both Adar months of the leap year 5784 and
    ''' in Nisan after them, where the month code shifts.
    ''' </summary>
    <Test>
    Public Sub PersonFormConvertsBirthBothWays()
        Dim f As New FrmUserInf
        For Each culture As String In {"he-IL", "en-US"}
            Thread.CurrentThread.CurrentCulture = New CultureInfo(culture)
            GetSystemDateFormat()
            ' DateStrFormatM is "s" for a month-first culture such as en-US; the escaped slash
            ' keeps a literal "/" whatever separator the culture uses.
            Dim shape As String = If(DateStrFormatM = "s", "MM\/dd\/yyyy", "dd\/MM\/yyyy")
            For Each d As Date In {#9/16/2023#, #1/25/2023#, #2/23/2024#, #3/24/2024#, #4/23/2024#, #10/6/2022#}
                f.lblDate.Text = d.ToString(shape)
                TestDb.Invoke(f, "BtnConvertGtoH_Click", f, EventArgs.Empty)
                Assert.AreEqual(Expected(d), Number(f.lblDateHeb.Text), f.lblDateHeb.Text)
                ' Emptied so the next assertion proves that BtnConvertHtoG_Click wrote the
                ' Gregorian text, rather than the old text simply being left in place.
                f.lblDate.Text = ""
                TestDb.Invoke(f, "BtnConvertHtoG_Click", f, EventArgs.Empty)
                Assert.AreEqual(d.ToString(shape), f.lblDate.Text, culture)
            Next
        Next
    End Sub

    <Test>
    Public Sub PersonFormWithATwoDigitYearCultureRefusesAnImpossibleDay()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-BE")
        GetSystemDateFormat()
        Assert.AreEqual("my", DateStrFormatM)
        Dim f As New FrmUserInf
        ' fr-BE reads as the "my" order. 29/02/2024 is a real leap day and converts, while the
        ' impossible 31/02/2024 leaves the Hebrew label equal to the Gregorian text that was
        ' typed.
        f.lblDate.Text = "29/02/2024"
        TestDb.Invoke(f, "BtnConvertGtoH_Click", f, EventArgs.Empty)
        Assert.AreEqual(Expected(#2/29/2024#), Number(f.lblDateHeb.Text))
        f.lblDate.Text = "31/02/2024"
        TestDb.Invoke(f, "BtnConvertGtoH_Click", f, EventArgs.Empty)
        Assert.AreEqual(f.lblDate.Text, f.lblDateHeb.Text)
    End Sub

    <Test>
    Public Sub FamilyFormConvertsWeddingBothWays()
        Dim f As New frmFamily
        f.txtWedDate.Text = "14/03/2024"
        TestDb.Invoke(f, "BtnConvertGtoH_Click_1", f, EventArgs.Empty)
        Assert.AreEqual("ד' באדר ב' תשפ""ד", f.txtHebWedDate.Text)
        f.txtHebWedDate.Text = "ה' באדר א' תשפ""ד"
        TestDb.Invoke(f, "BtnConvertHtoG_Click_1", f, EventArgs.Empty)
        Assert.AreEqual("14/02/2024", f.txtWedDate.Text)
        ' m_StrDSize is "3" after a full day-month-year date, against "6" for month and year alone
        ' in PartialDateWith00InBothCultures.
        Assert.AreEqual("3", m_StrDSize)
    End Sub

    <Test>
    Public Sub HebrewTextAsTypedConvertsAndNumbers()
        ' Final letters and the Hebrew gershayim sign, as a user types them.
        Assert.AreEqual("02/05/1960", HtoG("ה' באייר תש״ך"))
        ' The day is written with no geresh and the year with the single gershayim character, and
        ' the text must still number as HebrewCalendar gives for 2 May 1960.
        Assert.AreEqual(Expected(#5/2/1960#), Number("ה' באייר תש״ך"))
        ' 1 Tishrei 5741 gives the year 741 as 0741, the month as 001 and the day as 01.
        Assert.AreEqual("074100101", Number("א בתשרי תשמ״א"))
        ' Month and year alone, also with the two-word Adar months that DateGtoHFunction writes.
        Assert.AreEqual("00/04/2024", HtoG("ניסן תשפ""ד"))
        Assert.AreEqual({"00/02/2024", "00/03/2024"}, {HtoG("אדר א' תשפ""ד"), HtoG("אדר ב' תשפ""ד")})
    End Sub

    <Test>
    Public Sub CardShowsHebrewDateInEachFormat()
        Dim top As New frmTop
        ' DateGtoHFunction converts DateTextGandH in place, so the Hebrew birth and end dates for
        ' user 1 are read back from that same global.
        DateTextGandH = "23/04/1960" : DateGtoHFunction() : m_StrUsersHebDate(1) = DateTextGandH
        DateTextGandH = "24/03/2024" : DateGtoHFunction() : m_StrUsersHebEDate(1) = DateTextGandH
        Dim shown As New List(Of String)
        ' Formats 3 to 5 give the full Hebrew date, the year alone, and the end year and birth
        ' year joined by " - ". iUser and DateFormatIndex are private fields, so they are set by
        ' reflection before each DateFormatIndexSet call.
        For format As Integer = 3 To 5
            GetType(frmTop).GetField("iUser", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(top, 1)
            GetType(frmTop).GetField("DateFormatIndex", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(top, format)
            TestDb.Invoke(top, "DateFormatIndexSet")
            shown.Add(CStr(TestDb.Field(top, "m_StrUsersDateFormat")))
        Next
        Assert.AreEqual({"כ""ו בניסן תש""כ", "תש""כ", "תשפ""ד - תש""כ"}, shown.ToArray())
        ' The end date, 24 March 2024, is 14 Adar II 5784, with gershayim inside the day.
        Assert.AreEqual("י""ד באדר ב' תשפ""ד", m_StrUsersHebEDate(1))
    End Sub

    <Test>
    Public Sub UnparsableHebrewDateIsAnError()
        ' A failure shows only through dateHebMsgError, which HtoG turns into "error".
        Assert.AreEqual("error", HtoG("לא תאריך"))
        Assert.AreEqual("error", HtoG("ל' בחשוון תשפ""ד")) ' Cheshvan 5784 has 29 days
        Assert.AreEqual("error", HtoG("ל' באדר א' תשפ""ה")) ' 5785 has no Adar I
    End Sub

    <Test>
    Public Sub MonthAndYearNumberKeepsItsMonth()
        StrHebrewDateString = "ניסן תשפ""ד"
        HebrewDateToNumber2()
        ' With day 00 the number still carries Nisan's code 007, giving the year 0784, month 007
        ' and day 00.
        Assert.AreEqual("078400700", FullHeberewDateNumber)
    End Sub

    ''' <summary>
    ''' Day 00 marks a date known only by month and year. The same date, in day-first and in
    ''' month-first order, must give March and a size of "6".
    ''' </summary>
    <Test>
    Public Sub PartialDateWith00InBothCultures()
        CheckDatesWith00DateOnStr = ""
        CheckDatesWith00DateOnTxt = "00/03/2024"
        CheckDatesWith00()
        Assert.AreEqual(3, DateCultureStrDate.Month)
        Assert.AreEqual("6", u_StrDSizeS)
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        GetSystemDateFormat()
        ' en-US reads as month-first, so here the month stands before the 00.
        Assert.AreEqual("s", DateStrFormatM)
        CheckDatesWith00DateOnTxt = "03/00/2024"
        CheckDatesWith00()
        Assert.AreEqual(3, DateCultureStrDate.Month)
        Assert.AreEqual("6", u_StrDSizeS)
        ' The same text passes CheckDateValidation as month and year.
        lblDateValidation = "03/00/2024" : lblDateMask = True
        ' CheckDateValidation takes its text from lblDateValidation and reports month and year
        ' through y_StrDSize, also as "6".
        CheckDateValidation()
        Assert.AreEqual("6", y_StrDSize)
    End Sub

    <Test>
    Public Sub DateOrderIsReadFromAPatternWithDots()
        ' en-US is read first so that DateStrFormatM holds "s". de-DE's pattern uses dots, and
        ' only reading that pattern turns the value into "m".
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        GetSystemDateFormat()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        GetSystemDateFormat()
        Assert.AreEqual("m", DateStrFormatM)
    End Sub

    <Test>
    Public Sub EventsOfTheMonthIncludeTheFirstPersonAndFamily()
        TestDb.FreshDatabase()
        ' str4 holds the birth number and the end number back to back, nine digits each: here 14
        ' Nisan 5745, then an all-zero end number, which lists no end event. The wedding number
        ' 078400715 is 15 Nisan 5784.
        TestDb.Scalar("INSERT INTO tbl_user (UserBName, userBFam, userima, useraba, userDate, userEdate, benbat, userBurndateHeb, userEdateHeb, str4, var3, var4) " &
                      "VALUES ('Dan', 'Levi', 'Sara', 'Avi', '1985-04-07 00:00:00', '1111-11-11 00:00:00', 1, 'x', '', '074500714000000000', '8888', '0')")
        TestDb.Scalar("INSERT INTO tbl_fam (FamilyName, FatherName, MotherName, WedDate, abaid, str2, var2) " &
                      "VALUES ('Levi', 'Avi', 'Sara', '2000-06-01 00:00:00', '078400715', 'y', '0')")
        CheckEventsByMonth() ' clears what earlier calls left
        DateMEvent = "04" : DateYEvent = "2024" : DateD = "01" : EventMonthPlusStus = "Non"
        ' As frmTop's loadEventsCurrentMonth takes them from 1 and 30 April 2024 and today.
        StartD = "0623" : EndD = "0722" : CurrentD = "0623"
        ' Three events are listed for the first row, index 0: the April birthday by the Gregorian
        ' date, the Hebrew birthday on 14 Nisan and the Hebrew wedding on 15 Nisan. The June
        ' wedding gives no Gregorian event.
        CheckEventsByMonth()
        Assert.AreEqual(3, UserDateMonthEventMax(0))
        Assert.AreEqual("EngBirth HebBirth HebWed", String.Join(" ", UserDateMonthEventType(0, 1), UserDateMonthEventType(0, 2), UserDateMonthEventType(0, 3)))
    End Sub

    <Test>
    Public Sub EventsOfAMonthAcrossTheHebrewNewYearAreListed()
        TestDb.FreshDatabase()
        ' Born on 10 Tishrei 5785, died on 20 Tishrei and married on 15 Tishrei; the June
        ' Gregorian dates fall outside October.
        TestDb.Scalar("INSERT INTO tbl_user (UserBName, userBFam, userima, useraba, userDate, userEdate, benbat, userBurndateHeb, userEdateHeb, str4, var3, var4) " &
                      "VALUES ('Dan', 'Levi', 'Sara', 'Avi', '1990-06-05 00:00:00', '2020-06-05 00:00:00', 1, 'x', 'y', '078500110078500120', '8888', '0')")
        TestDb.Scalar("INSERT INTO tbl_fam (FamilyName, FatherName, MotherName, WedDate, abaid, str2, var2) " &
                      "VALUES ('Levi', 'Avi', 'Sara', '2000-06-01 00:00:00', '078500115', 'z', '0')")
        CheckEventsByMonth()
        ' October 2024 runs from 28 Elul 5784 to 29 Tishrei 5785.
        DateMEvent = "10" : DateYEvent = "2024" : DateD = "01" : EventMonthPlusStus = "Non"
        ' Month codes 12 and 01 stand for Elul and Tishrei. The start, 1228, is therefore larger
        ' than the end, 0129, and the range has to wrap across the new year for the three Hebrew
        ' events to be listed.
        StartD = "1228" : EndD = "0129" : CurrentD = "1228"
        CheckEventsByMonth()
        Assert.AreEqual("HebBirth HebEnd HebWed", String.Join(" ", Enumerable.Range(1, UserDateMonthEventMax(0)).Select(Function(k) UserDateMonthEventType(0, k))))
    End Sub

    <Test>
    Public Sub StepsIntoAndOutOfTishreiWrapTheHebrewMonth()
        TestDb.FreshDatabase()
        ' Born on 5 Elul 5784, died on 15 Shevat 5785.
        TestDb.Scalar("INSERT INTO tbl_user (UserBName, userBFam, userima, useraba, userDate, userEdate, benbat, userBurndateHeb, userEdateHeb, str4, var3, var4) " &
                      "VALUES ('Dan', 'Levi', 'Sara', 'Avi', '1990-06-05 00:00:00', '2020-06-05 00:00:00', 1, 'x', 'y', '078401205078500515', '8888', '0')")
        CheckEventsByMonth()
        Dim top As New frmTop, listed As New List(Of String)
        ' September 2024 (28 Av to 27 Elul 5784) on to October, and October (28 Elul 5784 to 29 Tishrei 5785) back to September.
        For Each month As String() In {({"09", "1128", "1227", "Plus"}), ({"10", "1228", "0129", "Minus"})}
            DateMEvent = month(0) : DateYEvent = "2024" : DateD = "01" : StartD = month(1) : EndD = month(2) : CurrentD = month(1) : EventMonthPlusStus = month(3)
            TestDb.Invoke(top, "loadEventsDifferentMonth")
            CheckEventsByMonth()
            listed.Add(DateMEvent & ":" & String.Concat(Enumerable.Range(1, UserDateMonthEventMax(0)).Select(Function(k) " " & UserDateMonthEventType(0, k))))
        Next
        ' 5 Elul lies in 28 Av to 27 Elul but not in 28 Elul to 29 Tishrei, and 15 Shevat lies in
        ' neither range, so only September lists the Hebrew birthday.
        Assert.AreEqual({"10:", "09: HebBirth"}, listed.ToArray())
    End Sub

    <Test>
    Public Sub SteppedMonthIsNamedInHebrewWhicheverDateOrderTheSystemUses()
        Dim top As New frmTop, shown As New List(Of String)
        For Each culture As String In {"he-IL", "en-US"}
            Thread.CurrentThread.CurrentCulture = New CultureInfo(culture)
            GetSystemDateFormat()
            DateMEvent = "09" : DateYEvent = "2026"
            ' ShowNextDates names the Hebrew months that September 2026 spans, and the label must
            ' be the same whichever date order the culture gives.
            TestDb.Invoke(top, "ShowNextDates")
            shown.Add(top.LblCurrentHebDate.Text)
        Next
        Assert.AreEqual({"אלול - תשרי", "אלול - תשרי"}, shown.ToArray())
    End Sub

    <Test>
    Public Sub EventsOfTheMonthCountTheDaysFromToday()
        TestDb.FreshDatabase()
        ' Born on 10 April and 25 Adar II, died on 26 Adar II, married on 10 April and 27 Adar II.
        TestDb.Scalar("INSERT INTO tbl_user (UserBName, userBFam, userima, useraba, userDate, userEdate, benbat, userBurndateHeb, userEdateHeb, str4, var3, var4) " &
                      "VALUES ('Dan', 'Levi', 'Sara', 'Avi', '1990-04-10 00:00:00', '2020-06-05 00:00:00', 1, 'x', 'y', '078400625078400626', '8888', '0')")
        TestDb.Scalar("INSERT INTO tbl_fam (FamilyName, FatherName, MotherName, WedDate, abaid, str2, var2) " &
                      "VALUES ('Levi', 'Avi', 'Sara', '2000-04-10 00:00:00', '078400627', 'z', '0')")
        Number("כב בניסן תשפד") ' the last day of April 2024, converted last as frmFirst's Loader does
        CheckEventsByMonth()
        ' April 2024 seen from the month before; today is 13 April, 5 Nisan 5784.
        DateMEvent = "04" : DateYEvent = "2024" : DateD = "13" : EventMonthPlusStus = "Plus"
        StartD = "0622" : EndD = "0722" : CurrentD = "0705"
        CheckEventsByMonth()
        ' The two Gregorian events both fall on 10 April, so they must share one count, which is
        ' read here from the first event.
        Dim birthday As String = UserDateMonthDateInDays(0, 1)
        ' Counts are in days from today, negative for days already past. From 25 Adar II to 5
        ' Nisan 5784 there are four days left in Adar II's 29, plus five, giving -9; 26 and 27
        ' Adar II give -8 and -7.
        Assert.AreEqual("EngBirth=" & birthday & " HebBirth=-9 HebEnd=-8 EngWed=" & birthday & " HebWed=-7",
                        String.Join(" ", Enumerable.Range(1, UserDateMonthEventMax(0)).Select(Function(k) UserDateMonthEventType(0, k) & "=" & UserDateMonthDateInDays(0, k))))
    End Sub

    <Test>
    Public Sub OneTimeRepairsRebuildOldRows()
        TestDb.FreshDatabase()
        ' The Hebrew birth text is stored without a geresh, without gershayim and without the
        ' second vav of Cheshvan. str4 and abaid hold 0, so the repairs have to rebuild them from
        ' the Gregorian dates.
        TestDb.Scalar("INSERT INTO tbl_user (UserBName, userDate, userEdate, userBurndateHeb, userEdateHeb, str4, var3) " &
                      "VALUES ('Dan', '2023-10-16 00:00:00', '2024-03-24 00:00:00', 'א בחשון תשפד', 'יד באדר ב תשפד', '0', '9999')")
        TestDb.Scalar("INSERT INTO tbl_fam (FamilyName, WedDate, abaid, str2, var4) VALUES ('Levi', '2024-04-23 00:00:00', '0', 'טו בניסן תשפד', '9')")
        Dim first As New frmFirst
        ' Each repair runs once, in this order.
        For Each repair As String In {"FixHesvanUser", "FixHesvanFam", "FixUserHebDates", "FixFamilyHebDates", "FixUserHebDate", "FixFamilyHebDate"}
            TestDb.Invoke(first, repair)
        Next
        Assert.AreEqual("א' בחשוון תשפ""ד", TestDb.Scalar("SELECT userBurndateHeb FROM tbl_user"))
        Assert.AreEqual(Expected(#10/16/2023#) & Expected(#3/24/2024#), TestDb.Scalar("SELECT str4 FROM tbl_user"))
        Assert.AreEqual(Expected(#4/23/2024#), TestDb.Scalar("SELECT abaid FROM tbl_fam"))
        Assert.AreEqual(Expected(#4/23/2024#), TestDb.Scalar("SELECT str4 FROM tbl_fam"))
    End Sub

    <Test>
    Public Sub OneTimeRepairsKeepTheNumberOfARowWithAnOldCode()
        TestDb.FreshDatabase()
        TestDb.Scalar("INSERT INTO tbl_user (UserBName, userDate, userEdate, str4, var3) VALUES " &
                      "('Dan', '2023-10-16 00:00:00', '1111-11-11 00:00:00', '0', '9999'), ('Ron', '1960-05-02 00:00:00', '1111-11-11 00:00:00', '072000205000000000', '0000')")
        TestDb.Scalar("INSERT INTO tbl_fam (FamilyName, WedDate, abaid, var4) VALUES ('Levi', '2024-04-23 00:00:00', '0', '9'), ('Cohen', '1960-05-02 00:00:00', '072000205', '0')")
        Dim first As New frmFirst
        TestDb.Invoke(first, "FixUserHebDates")
        TestDb.Invoke(first, "FixFamilyHebDates")
        ' Ron and Cohen already hold a number for 2 May 1960 that differs from what Expected gives
        ' for that day. The repairs must keep it, while the rows for Dan and Levi, which hold 0,
        ' are rebuilt.
        Assert.AreEqual("072000205000000000", TestDb.Scalar("SELECT str4 FROM tbl_user WHERE UserBName = 'Ron'"))
        Assert.AreEqual("072000205", TestDb.Scalar("SELECT abaid FROM tbl_fam WHERE FamilyName = 'Cohen'"))
    End Sub
End Class
