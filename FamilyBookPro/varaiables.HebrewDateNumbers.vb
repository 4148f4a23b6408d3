' These routines share the module's global connection con, dataset ds and adapter da, along with
' many other module-level variables. They delete a family's video rows, check whether a date
' string parses, reset the user-edit fields, and append a computer-info row to tbl_sys. The Hebrew
' date routines turn StrHebrewDateString into a fixed-width number string of year, month and day
' in FullHeberewDateNumber. They do this by chaining RemoveNonWordsCharacters, SplitBySpace,
' GetNumberOfLetter and HebrewMonth, which pass data only through shared globals, so each input
' variable must be set before its Main is called.
Imports System.Data
Imports OleDb
Imports Microsoft.Office.Interop

Partial Module varaiables 'Stores Varibles.


    Public Sub DelFamilyVidByFam()
        'This sub deletes all family videos  by family id.
        If con.State = ConnectionState.Open Then
            con.Close()
        End If

        con.ConnectionString = DbProvider & DbSource

        Dim dbCommand As New OleDbCommand

        dbCommand.Connection = con
        dbCommand.CommandType = CommandType.Text
        ' Every tbl_vid row for the family in m_StrFamId is removed, so m_StrFamId must be set
        ' before calling.
        dbCommand.CommandText = "DELETE FROM tbl_vid WHERE famid=" & m_StrFamId

        Using con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            dbCommand.ExecuteNonQuery()
        End Using

        If con.State = ConnectionState.Open Then
            con.Close()
        End If

        ' The connection string is assigned again after the Using block has disposed the shared
        ' connection, so later callers of con get the same settings.
        con.ConnectionString = DbProvider & DbSource

    End Sub
    ''' <summary>
    ''' DateStr is untyped, so it arrives as Object, and the result goes to the global
    ''' lblDateSyntaxOk rather than being returned.
    ''' </summary>
    Public Sub CheckDate(ByVal DateStr)
        If IsDate(DateStr) = True Then 'Checks if the date syntax is good.
            lblDateSyntaxOk = True
        Else
            lblDateSyntaxOk = False
        End If
    End Sub
    Public Sub resetEditUser()
        FamUserIdEdit = Nothing
        FamUserNumEdit = Nothing
        FamUserNameEdit = ""
        FamUserDateEdit = ""
        FamUserDateEditLong = ""
        FamUserFamilyNameEdit = ""
        FamUserLoadFamIdEdit = Nothing
        ' The defaults are not all empty: FamUserMinEdit goes back to 2 and FamUserPicSize to "N".
        FamUserMinEdit = 2
        FamUserPicEdit = ""
        FamUserPicSize = "N"
    End Sub
    'Variables



    Public Sub WriteAllComputerInfo()
        ' This assumes con already holds a connection string, as the other routines leave it.
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        Dim cmd3 As OleDbCommand
        ' Clearing the shared dataset stops rows left from earlier queries from being sent again
        ' by Update.
        ds.Clear()

        Dim sqlRunMediaSql As String
        sqlRunMediaSql = "select * from tbl_sys;"


        cmd3 = New OleDbCommand
        With cmd3
            .CommandType = CommandType.Text
            .Connection = con
            .CommandText = sqlRunMediaSql
        End With

        da = New OleDbDataAdapter(cmd3)
        da.SelectCommand = cmd3

        Dim dbCommand As OleDbCommandBuilder
        ' The builder creates the INSERT that Update uses from the select-all query, and the
        ' bracket quotes wrap the column names.
        dbCommand = New OleDbCommandBuilder(da)

        dbCommand.QuotePrefix = "["
        dbCommand.QuoteSuffix = "]"

        ' Filling first gives the "sys" table the schema that NewRow needs.
        da.Fill(ds, "sys")

        Dim sNewRow As DataRow
        sNewRow = ds.Tables("sys").NewRow()
        ' The row is added while still empty, so its state is Added and Update inserts it with the
        ' values set below.
        ds.Tables("sys").Rows.Add(sNewRow)

        Dim pcUsr As String = System.Environment.UserName.ToString
        Dim pcName As String = System.Environment.MachineName.ToString
        Dim pcUsrDom As String = System.Environment.UserDomainName.ToString

        sNewRow("sysName") = "ComputerInfo"

        sNewRow("var1") = System.Environment.OSVersion.ToString
        sNewRow("var2") = pcUsr
        sNewRow("var3") = System.Environment.Version.ToString
        sNewRow("var4") = System.Environment.SystemDirectory.ToString
        sNewRow("var5") = pcName
        ' var6, var9, var10 and depDate always get fixed values rather than machine data.
        sNewRow("var6") = "0"
        sNewRow("var7") = System.Environment.CurrentDirectory.ToString
        sNewRow("var8") = pcUsrDom
        sNewRow("var9") = "0"
        sNewRow("var10") = "0"
        sNewRow("depDate") = "11/11/1111"

        'Update the database with the new computer and uder info
        da.Update(ds, "sys")


        If con.State = ConnectionState.Open Then
            con.Close()
        End If


    End Sub
    'Hebrew date Pass a Hebrew date and it returns a number/////////////

    Public Sub HebrewDateToNumber() 'converts a full hebrew date string with a year to a number 
        Dim HebYear1 As String = ""
        Dim HebDaya1 As String = "" 'number day
        Dim HebMonth2 As String = "000"
        ' The date text is cleaned, then split on spaces into StrSplictStr, which is used from
        ' index 1, and StrSplitMax holds the word count.
        StrRemoveNonWordCharacters = StrHebrewDateString
        RemoveNonWordsCharacters.Main()
        StrSplitBySpace = StrRemoveNonWordCharacters

        SplitBySpace.Main()

        ChangeStrToNumber = StrSplictStr(1)
        GetNumberOfLetter.main()
        ' The day's letter sum is padded to two digits, so 5 becomes "05".
        HebDaya1 = Format(LetterNumSum, "00") 'Add two digtes day
        LetterNumSum = 0

        ' Four words means the month has a second word; a second word of א or ב replaces the month
        ' code with 106 or 206.
        If StrSplitMax = 4 Then 'takes care of years over 1000
            StrHebrewMonthStr = StrSplictStr(2)
            HebrewMonth.main()

            If StrSplictStr(3) = "א" Then
                HebMonth2 = "106"
            End If

            If StrSplictStr(3) = "ב" Then
                HebMonth2 = "206"
            End If
            ' The variant code is copied into StrHebrewMonthNum so FindNumOfDaysInHebrewDate sees
            ' it.
            If HebMonth2 <> "000" Then StrHebrewMonthNum = HebMonth2

            ChangeStrToNumber = StrSplictStr(4)
            GetNumberOfLetter.main()
            HebYear1 = Format(LetterNumSum, "0000")
        Else
            StrHebrewMonthStr = StrSplictStr(2)
            HebrewMonth.main()
            HebMonth2 = StrHebrewMonthNum
            ChangeStrToNumber = StrSplictStr(3)
            GetNumberOfLetter.main()
            HebYear1 = Format(LetterNumSum, "0000")
        End If

        ' For example, year sum 784, month "007" and day 15 give "0784" & "007" & "15" =
        ' "078400715".
        FullHeberewDateNumber = HebYear1 & HebMonth2 & HebDaya1 'Joins the final string together
        'Resets all changed variables
        StrSplitMax = 0
        HebDaya1 = ""
        HebMonth2 = ""
        HebYear1 = ""
        LetterNumSum = 0

        ' Only the full-date routine updates HebDateNumOfDays.
        FindNumOfDaysInHebrewDate()

    End Sub
    Public Sub HebrewDateToNumber1() 'Year Only

        StrRemoveNonWordCharacters = StrHebrewDateString
        RemoveNonWordsCharacters.Main()
        StrSplitBySpace = StrRemoveNonWordCharacters

        SplitBySpace.Main()

        ChangeStrToNumber = StrSplictStr(1)
        GetNumberOfLetter.main()
        Dim HebYear1 As String = Format(LetterNumSum, "0000")
        ' Month and day are filled with zeros, so a year sum of 784 gives "078400000".
        FullHeberewDateNumber = HebYear1 & "00000"

        'Resets all changed variables
        StrSplitMax = 0
        HebYear1 = ""
        LetterNumSum = 0
    End Sub
    Public Sub HebrewDateToNumber2() 'Year plus a month

        Dim HebYear1 As String = ""
        Dim HebDaya1 As String
        Dim HebMonth2 As String = "000"

        StrRemoveNonWordCharacters = StrHebrewDateString
        RemoveNonWordsCharacters.Main()
        StrSplitBySpace = StrRemoveNonWordCharacters

        SplitBySpace.Main()

        ' With three words the first word is skipped and HebrewMonth is not called, so
        ' StrHebrewMonthNum keeps its earlier value.
        If StrSplitMax = 3 Then 'take care of years over a thousand

            If StrSplictStr(2) = "א" Then
                HebMonth2 = "106"
            End If

            If StrSplictStr(2) = "ב" Then
                HebMonth2 = "206"
            End If

            ChangeStrToNumber = StrSplictStr(3)
            GetNumberOfLetter.main()
            HebYear1 = Format(LetterNumSum, "0000")
        Else
            ' The month word is given a leading ב before the HebrewMonth lookup.
            StrHebrewMonthStr = "ב" & StrSplictStr(1)
            HebrewMonth.main()
            HebMonth2 = StrHebrewMonthNum
            ChangeStrToNumber = StrSplictStr(2)
            GetNumberOfLetter.main()
            HebYear1 = Format(LetterNumSum, "0000")
        End If

        ' The day is always "00" here.
        FullHeberewDateNumber = HebYear1 & HebMonth2 & "00"
        'Resets all changed variables
        StrSplitMax = 0
        HebDaya1 = ""
        HebMonth2 = ""
        HebYear1 = ""

        LetterNumSum = 0

    End Sub

    ''' <summary>
    ''' Any code not listed, such as "000", leaves HebDateNumOfDays at its previous value.
    ''' </summary>
    Public Sub FindNumOfDaysInHebrewDate()
        If StrHebrewMonthNum = "001" Or StrHebrewMonthNum = "005" Or StrHebrewMonthNum = "008" Or StrHebrewMonthNum = "010" Or StrHebrewMonthNum = "012" Then
            HebDateNumOfDays = 30
        End If

        If StrHebrewMonthNum = "004" Or StrHebrewMonthNum = "007" Or StrHebrewMonthNum = "009" Or StrHebrewMonthNum = "011" Then
            HebDateNumOfDays = 29
        End If

        If StrHebrewMonthNum = "002" Then
            HebDateNumOfDays = 29
        End If

        If StrHebrewMonthNum = "003" Then
            HebDateNumOfDays = 30
        End If

        If StrHebrewMonthNum = "106" Then
            HebDateNumOfDays = 29
        End If

        If StrHebrewMonthNum = "206" Then
            HebDateNumOfDays = 30
        End If

        If StrHebrewMonthNum = "006" Then
            HebDateNumOfDays = 29
        End If
    End Sub

    'End of Hebrew date pass

End Module
