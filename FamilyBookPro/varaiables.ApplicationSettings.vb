Imports OleDb ' import ole db methods
Imports FamilyBookPro.varaiables
Partial Module varaiables
    ''' <summary>
    ''' Empties the five month slots (indexes 0 to 4) of the shared event arrays, resets each slot's
    ''' count to zero and clears PnlEventShow. It then calls CheckEventsByMonthDate, so that routine
    ''' always starts from empty arrays and a cleared panel flag.
    ''' </summary>
    Sub CheckEventsByMonth()
        Dim a As Integer
        Dim i As Integer
        For a = 0 To 4
            ' Clearing starts at index 1 and stops at the slot's recorded count, so index 0 is
            ' never touched here. A slot whose count is already 0 skips this loop entirely.
            For i = 1 To UserDateMonthEventMax(a)

                UserDateMonthEventType(a, i) = ""
                UserDateMonthId(a, i) = 0
                UserDateMonthUName(a, i) = ""
                UserDateMonthFName(a, i) = ""
                UserDateMonthMin(a, i) = ""
                UserDateMonthMother(a, i) = ""
                UserDateMonthFather(a, i) = ""
                UserDateMonthDate(a, i) = ""
                UserDateMonthDateToday(a, i) = ""
            Next
            ' The count must be reset after the loop, because the loop bound reads it. Resetting
            ' it first would leave the old entries in place.
            UserDateMonthEventMax(a) = 0
        Next
        PnlEventShow = False
        ' Called last, after every slot and the panel flag are reset.
        CheckEventsByMonthDate()
    End Sub
    ''' <summary>
    ''' Inserts one new row into tbl_sys. sysName comes from TblSysFixStr and var1 from TblSysVar1,
    ''' while var2 to var10 are "0" and depDate is a fixed literal. The shared connection con is
    ''' opened if closed and closed again at the end.
    ''' </summary>
    Sub writeTblSysFix()
        If con.State = ConnectionState.Closed Then con.Open()
        Dim FotoUpdate As OleDbCommandBuilder
        Dim cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim NewRec As DataRow
        Dim tbl_sys_update As String
        ' --- the SQL Statement to update selected rows in the data table ------------
        tbl_sys_update = "select * from tbl_sys;"
        '-----------------------------------------------------------------------------------------
        cmd = New OleDbCommand
        With cmd
            .CommandType = CommandType.Text
            .Connection = con                 ' make connection in this command to be con
            .CommandText = tbl_sys_update    ' set the SQL statement
        End With
        da = New OleDbDataAdapter(cmd)
        With da
            .SelectCommand = cmd
            ' The command builder derives the INSERT command from the select statement, which lets
            ' da.Update write the added row. The bracket prefix and suffix quote the column names
            ' in the generated SQL.
            FotoUpdate = New OleDbCommandBuilder(da) ' this OleDbCommandBuilder is being used for updating command
            FotoUpdate.QuotePrefix = "["
            FotoUpdate.QuoteSuffix = "]"
        End With
        ' Loads every tbl_sys row into the shared DataSet table "sys". Unlike WriteLang and the
        ' Get routines, ds is not cleared before this Fill.
        da.Fill(ds, "sys")
        NewRec = ds.Tables("sys").NewRow
        ' The row is added before its columns are filled. It stays in the Added state, so the
        ' values assigned below are still part of the insert.
        ds.Tables("sys").Rows.Add(NewRec)
        NewRec.Item("sysName") = TblSysFixStr
        NewRec.Item("var1") = TblSysVar1
        NewRec.Item("var2") = "0"
        NewRec.Item("var3") = "0"
        NewRec.Item("var4") = "0"
        NewRec.Item("var5") = "0"
        NewRec.Item("var6") = "0"
        NewRec.Item("var7") = "0"
        NewRec.Item("var8") = "0"
        NewRec.Item("var9") = "0"
        NewRec.Item("var10") = "0"
        NewRec.Item("depDate") = "11/11/1111"
        ' Rows loaded by Fill are unchanged, so the row added above is written as an INSERT.
        da.Update(ds, "sys")
        If con.State = ConnectionState.Open Then con.Close()
        ' Lets the form process pending window messages before control returns to the caller.
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Same insert as writeTblSysFix, with two differences: var1 is "0" and var10 carries
    ''' TblSysVar10.
    ''' </summary>
    Sub writeTblSysFixNewLicense()
        If con.State = ConnectionState.Closed Then con.Open()
        Dim FotoUpdate As OleDbCommandBuilder
        Dim cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim NewRec As DataRow
        Dim tbl_sys_update As String
        ' --- the SQL Statement to update selected rows in the data table ------------
        tbl_sys_update = "select * from tbl_sys;"
        '-----------------------------------------------------------------------------------------
        cmd = New OleDbCommand
        With cmd
            .CommandType = CommandType.Text
            .Connection = con                 ' make connection in this command to be con
            .CommandText = tbl_sys_update    ' set the SQL statement
        End With
        da = New OleDbDataAdapter(cmd)
        With da
            .SelectCommand = cmd
            FotoUpdate = New OleDbCommandBuilder(da) ' this OleDbCommandBuilder is being used for updating command
            FotoUpdate.QuotePrefix = "["
            FotoUpdate.QuoteSuffix = "]"
        End With
        da.Fill(ds, "sys")
        NewRec = ds.Tables("sys").NewRow
        ds.Tables("sys").Rows.Add(NewRec)
        NewRec.Item("sysName") = TblSysFixStr
        NewRec.Item("var1") = "0"
        NewRec.Item("var2") = "0"
        NewRec.Item("var3") = "0"
        NewRec.Item("var4") = "0"
        NewRec.Item("var5") = "0"
        NewRec.Item("var6") = "0"
        NewRec.Item("var7") = "0"
        NewRec.Item("var8") = "0"
        NewRec.Item("var9") = "0"
        ' This is the only column whose value differs from the other routine: writeTblSysFix
        ' writes "0" here and puts its variable value in var1 instead.
        NewRec.Item("var10") = TblSysVar10
        NewRec.Item("depDate") = "11/11/1111"
        da.Update(ds, "sys")
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    ''' <summary>
    ''' Writes aLang into column position 2 of every tbl_sys row whose position-1 value is "Lang".
    ''' If no such row exists, nothing is written and no row is added.
    ''' </summary>
    Sub WriteLang()
        Dim tbl_sys_update As String
        tbl_sys_update = "Lang"
        If con.State = ConnectionState.Closed Then con.Open()
        ' Clearing ds first keeps rows from earlier loads out of the "sys" table, so the row
        ' indexes below match this query only.
        ds.Clear()
        sql = "SELECT * FROM tbl_sys "
        ' Replaces the shared module adapter da. The command builder created on it below generates
        ' the UPDATE statement from this select.
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        MaxRows = ds.Tables("sys").Rows.Count
        Dim lCount As Integer = 0
        Dim FotoUpdate As OleDbCommandBuilder
        For lCount = 0 To MaxRows - 1
            ' Columns are read by position, not by name. This routine, like every reader below,
            ' depends on the column order of tbl_sys, with position 1 holding the setting's name.
            If ds.Tables("sys").Rows(lCount).Item(1) = tbl_sys_update Then
                ' The value is changed in memory first; the Update call that follows sends this
                ' modified row back to the database.
                ds.Tables("sys").Rows(lCount).Item(2) = aLang
                ' this OleDbCommandBuilder is being used for updating command
                FotoUpdate = New OleDbCommandBuilder(da)
                'update the data adapter
                da.Update(ds, "sys")
            End If
        Next lCount
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    ''' <summary>
    ''' Loads all tbl_sys rows and copies their values into module-level settings, choosing each
    ''' setting by the row's position-1 name. A column value of "0" means unset. For the display
    ''' strings, position 3 is the deploy value, and it falls back to the position-2 value when it
    ''' is "0".
    ''' </summary>
    Sub GetApplicationInfo()
        Dim licenseCustomer As String
        Dim licenseCustomerTown As String
        Dim licenseCustomerTel As String
        Dim licenseCustomerSupplier As String
        licenseCustomer = ""
        licenseCustomerTown = ""
        licenseCustomerTel = ""
        licenseCustomerSupplier = ""
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        sql = "SELECT * FROM tbl_sys"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        MaxRows = ds.Tables("sys").Rows.Count
        Dim a As Integer
        For a = 0 To MaxRows - 1
            ' For the Password row, position 2 set to "0" means no password is set. Positions 6
            ' and 7 are copied as the admin and user passwords.
            If ds.Tables("sys").Rows(a).Item(1).ToString = "Password" Then
                If ds.Tables("sys").Rows(a).Item(2).ToString = "0" Then
                    PasswordIsSet = False
                Else
                    PasswordIsSet = True
                End If
                adminPassword = ds.Tables("sys").Rows(a).Item(6).ToString
                userPassword = ds.Tables("sys").Rows(a).Item(7).ToString
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "Lang" Then
                ' Only "Eng" and "Heb" are accepted. Any other stored value leaves aLang empty.
                If ds.Tables("sys").Rows(a).Item(2).ToString = "Eng" Or ds.Tables("sys").Rows(a).Item(2).ToString = "Heb" Then
                    aLang = ds.Tables("sys").Rows(a).Item(2).ToString
                Else
                    aLang = ""
                End If
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "TitleTop" Then
                If ds.Tables("sys").Rows(a).Item(2).ToString <> "0" Then
                    lblWelcomeStr = ds.Tables("sys").Rows(a).Item(2).ToString
                Else
                    lblWelcomeStr = ""
                End If
                If ds.Tables("sys").Rows(a).Item(4).ToString <> "0" Then
                    lblWelcomeStrEng = ds.Tables("sys").Rows(a).Item(4).ToString
                Else
                    lblWelcomeStrEng = ""
                End If
                ' The fallback reads lblWelcomeStr, which was assigned just above from the same
                ' row, so these two steps must stay in this order. For example, a row with
                ' position 2 "Welcome", position 3 "0" and position 4 "0" gives lblWelcomeStr
                ' "Welcome", lblWelcomeStrEng "" and lblWelcomeStrDeploy "Welcome".
                If ds.Tables("sys").Rows(a).Item(3).ToString <> "0" Then
                    lblWelcomeStrDeploy = ds.Tables("sys").Rows(a).Item(3).ToString
                Else
                    lblWelcomeStrDeploy = lblWelcomeStr
                End If
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "Title" Then
                If ds.Tables("sys").Rows(a).Item(2).ToString <> "0" Then
                    lblWelcome2Str = ds.Tables("sys").Rows(a).Item(2).ToString
                Else
                    lblWelcome2Str = ""
                End If
                If ds.Tables("sys").Rows(a).Item(4).ToString <> "0" Then
                    lblWelcome2StrEng = ds.Tables("sys").Rows(a).Item(4).ToString
                Else
                    lblWelcome2StrEng = ""
                End If
                ' The same fallback applies here: when position 3 is "0", the deploy text reuses
                ' lblWelcome2Str from this same row.
                If ds.Tables("sys").Rows(a).Item(3).ToString <> "0" Then
                    lblWelcome2StrDeploy = ds.Tables("sys").Rows(a).Item(3).ToString
                Else
                    lblWelcome2StrDeploy = lblWelcome2Str
                End If
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "PicStart" Then
                If ds.Tables("sys").Rows(a).Item(2).ToString <> "0" Then
                    picStart = ds.Tables("sys").Rows(a).Item(2).ToString
                Else
                    picStart = ""
                End If
                If ds.Tables("sys").Rows(a).Item(3).ToString <> "0" Then
                    picStartDeploy = ds.Tables("sys").Rows(a).Item(3).ToString
                Else
                    picStartDeploy = picStart
                End If
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "UserDeploy" Then
                If ds.Tables("sys").Rows(a).Item(2).ToString <> "0" Then
                    lblDeployUserStr = ds.Tables("sys").Rows(a).Item(2).ToString
                Else
                    lblDeployUserStr = ""
                End If
                If ds.Tables("sys").Rows(a).Item(3).ToString <> "0" Then
                    lblDeployUserStrDeploy = ds.Tables("sys").Rows(a).Item(3).ToString
                Else
                    lblDeployUserStrDeploy = lblDeployUserStr
                End If
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "CreditTop" Then
                If ds.Tables("sys").Rows(a).Item(2).ToString <> "0" Then
                    lblDeployUserCreditStr = ds.Tables("sys").Rows(a).Item(2).ToString
                Else
                    lblDeployUserCreditStr = ""
                End If
                If ds.Tables("sys").Rows(a).Item(3).ToString <> "0" Then
                    lblDeployUserCreditStrDeploy = ds.Tables("sys").Rows(a).Item(3).ToString
                Else
                    lblDeployUserCreditStrDeploy = lblDeployUserCreditStr
                End If
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "CreditDown" Then
                If ds.Tables("sys").Rows(a).Item(2).ToString <> "0" Then
                    lblDeployUserCredit2Str = ds.Tables("sys").Rows(a).Item(2).ToString
                Else
                    lblDeployUserCredit2Str = ""
                End If
                If ds.Tables("sys").Rows(a).Item(3).ToString <> "0" Then
                    lblDeployUserCredit2StrDeploy = ds.Tables("sys").Rows(a).Item(3).ToString
                Else
                    lblDeployUserCredit2StrDeploy = lblDeployUserCredit2Str
                End If
            End If
            ' DefSoundSet is matched twice in this loop. Here it sets MP3Start from position 9,
            ' and later it sets playMusic, DefMusicPlay and MusicVolume.
            If ds.Tables("sys").Rows(a).Item(1).ToString = "DefSoundSet" Then
                If ds.Tables("sys").Rows(a).Item(9).ToString <> "0" Then
                    MP3Start = ds.Tables("sys").Rows(a).Item(9).ToString
                Else
                    MP3Start = ""
                End If
            End If
            ' This flag and the HebDateNumFix flags below are only ever set to True, and only when
            ' their row exists. If the row is missing, whatever value the flag held before this
            ' call is kept.
            If ds.Tables("sys").Rows(a).Item(1).ToString = "ComputerInfo" Then
                computerInfoIsSet = True
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "HebDateNumFix" Then
                HebDateNumFixSet = True
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "HebDateNumFix2" Then
                HebDateNumFixSet2 = True
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "DateSyntax" Then
                DateSyntaxInt = ds.Tables("sys").Rows(a).Item(2).ToString
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "ShowHebDates" Then
                ShowHebDates = ds.Tables("sys").Rows(a).Item(2).ToString
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "ShowUserPicInFam" Then
                ShowUserPicInFam = ds.Tables("sys").Rows(a).Item(2).ToString
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "StartFamId" Then
                StartFamId = ds.Tables("sys").Rows(a).Item(2).ToString
                StartFamName = ds.Tables("sys").Rows(a).Item(3).ToString
                If StartFamName = "0" Then StartFamName = ""
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "ViewStyle" Then
                SetSize = ds.Tables("sys").Rows(a).Item(2).ToString
                ' An empty or "None" view style is normalised to "Full".
                If SetSize = "" Or SetSize = "None" Then SetSize = "Full"
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "PicTiming" Then
                PicTiming = ds.Tables("sys").Rows(a).Item(2).ToString
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "UserBigPic" Then
                UserBigPic = ds.Tables("sys").Rows(a).Item(2).ToString
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "ChangeUserPic" Then
                ChangeUserPic = ds.Tables("sys").Rows(a).Item(2).ToString
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "ShowEvents" Then
                ShowEventsBy = ds.Tables("sys").Rows(a).Item(2).ToString
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "DefSoundSet" Then
                If ds.Tables("sys").Rows(a).Item(4).ToString = "1" Then
                    playMusic = True
                Else
                    playMusic = False
                End If
                DefMusicPlay = ds.Tables("sys").Rows(a).Item(9).ToString
                ' Position 9 set to "0" becomes "Non" here, but the earlier DefSoundSet branch
                ' turns the same "0" into an empty MP3Start.
                If DefMusicPlay = "0" Then DefMusicPlay = "Non"

                MusicVolume = ds.Tables("sys").Rows(a).Item(5).ToString
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "CopyPicBackup" Then
                CopyPicBackup = ds.Tables("sys").Rows(a).Item(2).ToString
            End If
            ' Like the flags above, ColorSet is only switched on here. ColorSelectIntSet takes the
            ' position-3 value as it is, without the "0" check used for the text settings.
            If ds.Tables("sys").Rows(a).Item(1).ToString = "ColorSet" Then
                ColorSet = "True"
                ColorSelectIntSet = ds.Tables("sys").Rows(a).Item(3)
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "changePartOfDate" Then
                changePartOfDate = "True"
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "GarosFamOrder" Then
                GarosFamOrder = "True"
            End If

        Next a
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    ''' <summary>
    ''' Restores the default colour settings and sets ColorSelectIntSet back to 0. loaderShow's
    ''' Paint handler applies ColorSelectInt as the back colour only when it is nonzero.
    ''' </summary>
    Sub DefColor()
        ColorSelectInt = "-16728065"
        ColorSelectIntSet = 0
        ColorSelectIntHigh = "-7876870"
        ColorSelectIntLow = "-16728065"
    End Sub
    ''' <summary>
    ''' Reloads tbl_sys and overwrites the main label strings with the position-3 deploy values,
    ''' where "0" gives an empty string. When this runs after GetApplicationInfo, it replaces the
    ''' texts that routine set.
    ''' </summary>
    Sub GetDeploySettings()

        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        sql = "SELECT * FROM tbl_sys"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        MaxRows = ds.Tables("sys").Rows.Count
        Dim a As Integer
        For a = 0 To MaxRows - 1
            If ds.Tables("sys").Rows(a).Item(1).ToString = "TitleTop" Then
                If ds.Tables("sys").Rows(a).Item(3).ToString <> "0" Then
                    lblWelcomeStr = ds.Tables("sys").Rows(a).Item(3).ToString
                Else
                    lblWelcomeStr = ""
                End If
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "Title" Then
                If ds.Tables("sys").Rows(a).Item(3).ToString <> "0" Then
                    lblWelcome2Str = ds.Tables("sys").Rows(a).Item(3).ToString
                Else
                    lblWelcome2Str = ""
                End If
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "PicStart" Then
                If ds.Tables("sys").Rows(a).Item(3).ToString <> "0" Then
                    picStartDeploy = ds.Tables("sys").Rows(a).Item(3).ToString
                Else
                    ' For PicStart, a position-3 value of "0" keeps the current picStartDeploy.
                    ' "FBLogo.JPG" is used only when picStartDeploy is still empty, so the outcome
                    ' depends on whether GetApplicationInfo has already set it.
                    If picStartDeploy = "" Then
                        picStartDeploy = "FBLogo.JPG"
                    End If
                End If
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "UserDeploy" Then
                If ds.Tables("sys").Rows(a).Item(3).ToString <> "0" Then
                    lblDeployUserStr = ds.Tables("sys").Rows(a).Item(3).ToString
                Else
                    lblDeployUserStr = ""
                End If
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "CreditTop" Then
                If ds.Tables("sys").Rows(a).Item(3).ToString <> "0" Then
                    lblDeployUserCreditStr = ds.Tables("sys").Rows(a).Item(3).ToString
                Else
                    lblDeployUserCreditStr = ""
                End If
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "CreditDown" Then
                If ds.Tables("sys").Rows(a).Item(3).ToString <> "0" Then
                    lblDeployUserCredit2Str = ds.Tables("sys").Rows(a).Item(3).ToString
                Else
                    lblDeployUserCredit2Str = ""
                End If
            End If
            ' Position 3 of the Password row sets userPasswordMust, and position 7 refreshes
            ' userPassword.
            If ds.Tables("sys").Rows(a).Item(1).ToString = "Password" Then
                userPasswordMust = ds.Tables("sys").Rows(a).Item(3).ToString
                userPassword = ds.Tables("sys").Rows(a).Item(7).ToString
            End If
        Next a
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    ''' <summary>
    ''' Reads the license rows of tbl_sys and decrypts several columns with LicCrypkey. It builds
    ''' eight-character keys from fixed character positions and compares them. The result is
    ''' keyDone, set to "NotYet", "Demo" or "Hack", plus licenseStatus "no" and an ErrorCodeNum when
    ''' a check fails.
    ''' </summary>
    Sub GetApplicationLicenseInfo()
        Dim licenseCustomer As String
        Dim licenseCustomerTown As String
        Dim licenseCustomerTel As String
        Dim licenseCustomerSupplier As String
        licenseCustomer = ""
        licenseCustomerTown = ""
        licenseCustomerTel = ""
        licenseCustomerSupplier = ""
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        sql = "SELECT * FROM tbl_sys"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        MaxRows = ds.Tables("sys").Rows.Count
        Dim a As Integer
        Dim tempDateStr, tempDate13, tempDate14, tempdate15, tempdate16, tempdate17, tempdate18 As String
        Dim tempdate11, tempdate12 As String
        Dim tempDateKeyLastAccess As String
        Dim tempDateKeyRegister As String
        Dim tempKey As String
        tempKey = ""
        For a = 0 To MaxRows - 1
            ' tempKey is built only from the Password row. If that row comes after LicenseEdit8 in
            ' the loaded order, the comparisons below see an empty tempKey.
            If ds.Tables("sys").Rows(a).Item(1).ToString = "Password" Then

                tempDate14 = ds.Tables("sys").Rows(a).Item(11).ToString
                tempDate14 = Crypto.Decrypt(tempDate14, LicCrypkey)
                ' Joins characters 5-6, 7-8 and 9-12 of the decrypted position-11 value into one
                ' eight-character key.
                tempKey = Mid(tempDate14, 5, 2) & Mid(tempDate14, 7, 2) & Mid(tempDate14, 9, 4)

            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "LicenseEdit8" Then
                LicenseEdit8Key = "True"
                tempDate13 = ds.Tables("sys").Rows(a).Item(3).ToString
                tempdate18 = ds.Tables("sys").Rows(a).Item(9).ToString
                tempdate11 = ds.Tables("sys").Rows(a).Item(11).ToString
                tempdate12 = ds.Tables("sys").Rows(a).Item(12).ToString
                ' If any required LicenseEdit8 column is "0", or position 12 is empty, keyDone
                ' becomes "NotYet" and the routine returns at once, so later rows are not
                ' examined.
                If tempDate13 = "0" Or tempdate18 = "0" Or tempdate11 = "0" Or tempdate12 = "" Then
                    keyDone = "NotYet"
                    Exit Sub
                End If

                tempdate17 = Crypto.Decrypt(tempdate18, LicCrypkey)
                ' DateKeyLastAccess joins characters 5-6, 9-10 and 15-18 of the decrypted
                ' position-9 value.
                DateKeyLastAccess = Mid(tempdate17, 5, 2) & Mid(tempdate17, 9, 2) & Mid(tempdate17, 15, 4)

                ' Position 12 is parsed with CDate under the current culture and formatted as
                ' dd/MM/yyyy. The Mid calls then take characters 1-2, 4-5 and 7-10, dropping the
                ' separators to give ddMMyyyy, the same layout as the other keys.
                tempDateKeyLastAccess = CDate(tempdate12).ToString("dd/MM/yyyy")
                tempdate12 = Mid(tempDateKeyLastAccess, 1, 2) & Mid(tempDateKeyLastAccess, 4, 2) & Mid(tempDateKeyLastAccess, 7, 4)
                tempdate11 = Crypto.Decrypt(tempdate11, LicCrypkey)
                ' The decrypted position-11 value must match a fixed string from character 7
                ' onward. If it does not, error 15 is set and no date checks run.
                If Mid(tempdate11, 7) = "K#?15120484ppo^^^4345454" Then
                    tempDateStr = Crypto.Decrypt(tempDate13, LicCrypkey)
                    ' Joins characters 17-18, 20-21 and 11-14 of the decrypted position-3 value.
                    ' The next line rebuilds the same eight characters unchanged.
                    DateKeyRegister = Mid(tempDateStr, 17, 2) & Mid(tempDateStr, 20, 2) & Mid(tempDateStr, 11, 4)

                    tempDateKeyRegister = Mid(DateKeyRegister, 1, 2) & Mid(DateKeyRegister, 3, 2) & Mid(DateKeyRegister, 5, 4)
                    ' ParseExact requires exactly ddMMyyyy. Anything else raises a
                    ' FormatException.
                    DateKeyRegisterDate = Date.ParseExact(tempDateKeyRegister, "ddMMyyyy", il)
                    ' "Demo" needs the register key to equal both tempKey and the position-12
                    ' date. Any mismatch gives "Hack".
                    If DateKeyRegister = tempKey And DateKeyRegister = tempdate12 Then
                        keyDone = "Demo"

                    Else
                        keyDone = "Hack"
                    End If
                    ' These two checks run in order, so error 9 overwrites error 1. For example,
                    ' if the register key equals the position-12 date but differs from tempKey,
                    ' the first check sets 1 (tempKey differs from the date) and the second then
                    ' sets 9. licenseStatus is only ever set to "no" in this routine.
                    If DateKeyRegister <> tempdate12 Or tempKey <> tempdate12 Then
                        licenseStatus = "no"
                        ErrorCodeNum = 1
                    End If
                    If DateKeyRegister <> tempKey Then
                        licenseStatus = "no"
                        ErrorCodeNum = 9
                    End If
                Else
                    licenseStatus = "no"
                    ErrorCodeNum = 15
                End If

            End If
            ' The presence of a LicenseView8 row sets LicenseView8Key. Mid returns an empty string
            ' past the end of the text, so shorter values just give shorter results in the
            ' assignments below.
            If ds.Tables("sys").Rows(a).Item(1).ToString = "LicenseView8" Then
                LicenseView8Key = "True"
                tempdate15 = ds.Tables("sys").Rows(a).Item(3).ToString
                tempdate16 = ds.Tables("sys").Rows(a).Item(10).ToString

                licenseCustomerTel = (Mid(tempdate15, 50, 1)) & (Mid(tempdate15, 60, 1)) & (Mid(tempdate15, 70, 1))
                licenseCustomerSupplier = (Mid(tempdate16, 3, 1)) & (Mid(tempdate16, 4, 1)) & (Mid(tempdate16, 6, 1)) & (Mid(tempdate16, 7, 1))

            End If

        Next
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    ''' <summary>
    ''' Sets LicenseEdit8Key and LicenseView8Key to "True" when their rows exist, and does nothing
    ''' else. A missing row leaves the flag's previous value unchanged.
    ''' </summary>
    Sub GetApplicationLicenseTitleAdded()
        If con.State = ConnectionState.Closed Then con.Open()
        ds.Clear()
        sql = "SELECT * FROM tbl_sys"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        MaxRows = ds.Tables("sys").Rows.Count
        Dim a As Integer
        For a = 0 To MaxRows - 1
            If ds.Tables("sys").Rows(a).Item(1).ToString = "LicenseEdit8" Then
                LicenseEdit8Key = "True"
            End If
            If ds.Tables("sys").Rows(a).Item(1).ToString = "LicenseView8" Then
                LicenseView8Key = "True"
            End If
        Next
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
End Module
