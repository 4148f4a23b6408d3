' Startup form that finds the family-book data folder, checks its files, works out the license
' state and prepares shared settings before the main forms open. The load handler settles the date
' format and input language. CheckIfMiss then resolves the data root and either opens the search
' dialog or enables Timer2, whose second tick runs Loader once. Loader derives today's date
' strings, connects to the database and reads settings. It then runs the license chain that fills
' licenseStatus, ErrorCodeNum and DayTime, applies one-time migrations and default settings, and
' lets Timer1 open the main forms. The database methods here share con, ds, da and MaxRows, and
' each clears ds before it fills, so none can rely on a table another left behind.
Imports OleDb
Imports Microsoft.Office.Interop
Imports System.Globalization
Imports Microsoft.Win32
Imports System.Management

Public Class frmFirst
    ''' <summary>
    ''' Holds the command-line text, captured in the load handler only when lblAppStr is not
    ''' FamilyBookPro. LoadViewPath treats an empty value as absent and falls back to the ini entry.
    ''' </summary>
    Dim commandGet As String
    ''' <summary>
    ''' Tick counter for Timer1. Tick 1 repeats the folder check, and from tick 4 the main forms
    ''' open once aLang is set.
    ''' </summary>
    Dim snia As Integer
    ''' <summary>
    ''' Volume serial of C:\ as text, compared with the decrypted license key. key() stores it
    ''' through Str, which adds a leading space or minus sign. getHDserial stores it through plain
    ''' conversion with any minus sign removed, so the two layouts differ.
    ''' </summary>
    Dim HDSerial As String
    ''' <summary>
    ''' Decrypted hardware key taken from the LicenseEdit8 row, or "000000000" when the stored
    ''' column holds "0". checkLicense decides from this value whether to decrypt again.
    ''' </summary>
    Dim Keys As String
    ''' <summary>
    ''' Set on the first run of Loader so later Timer2 ticks return at once instead of repeating the
    ''' whole startup.
    ''' </summary>
    Dim loaderDone As Boolean
    ''' <summary>
    ''' Days left on a full license. GetLicnesePeriod computes it; the family key sets it to 10000;
    ''' licenseMessage picks its text by which band the value falls in.
    ''' </summary>
    Dim FullLicenseDaysLeft As Integer
    ''' <summary>
    ''' Start date text that GetLicnesePeriod assembles from single digits of the LicenseView8 key
    ''' column. It is used as the first argument of DateDiff, so it must parse as a date in the
    ''' current culture.
    ''' </summary>
    Dim FBDate As String
    ''' <summary>
    ''' Length of the license in days, chosen in GetLicnesePeriod from an agreeing digit: 1 gives
    ''' 365, 2 gives 730, 4 gives 1460 and 0 gives 18250. Any other digit leaves the previous value.
    ''' </summary>
    Dim licensePeriod As Integer

    ''' <summary>
    ''' ANSI kernel32 call that fills a volume's label, serial and file-system name. GetSerialNumber
    ''' reads only the serial out-parameter; the name buffers must be preallocated with their
    ''' lengths passed in.
    ''' </summary>
    Private Declare Function GetVolumeInformation Lib "kernel32.dll" _
    Alias "GetVolumeInformationA" _
    (ByVal lpRootPathName As String, _
    ByVal lpVolumeNameBuffer As String, _
    ByVal nVolumeNameSize As Short, _
    ByRef lpVolumeSerialNumber As Integer, _
    ByRef lpMaximumComponentLength As Integer, _
    ByRef lpFileSystemFlags As Integer, _
    ByVal lpFileSystemNameBuffer As String, _
    ByVal nFileSystemNameSize As Integer) As Integer


    ''' <summary>
    ''' Shows a newly generated GUID string in a message box.
    ''' </summary>
    Sub GenerateGUID()

        Dim strRes As String

        strRes = Guid.NewGuid.ToString

        MessageBox.Show(strRes)

    End Sub

    ''' <summary>
    ''' Tick counter for Timer2; Loader is called from the second tick on.
    ''' </summary>
    Dim sni As Integer
    ''' <summary>
    ''' Input text for SplitterPsik and SplitterMinus.
    ''' </summary>
    Dim xSplit As String
    ''' <summary>
    ''' Running write positions for the two split arrays. Nothing shown resets them, so each split
    ''' call appends after the previous results.
    ''' </summary>
    Dim iSplitMinus As Integer
    Dim iSplitPsik As Integer
    ''' <summary>
    ''' Both arrays have slots 0 to 100, but writing starts at index 1. A split that pushes a
    ''' counter past 100 throws IndexOutOfRangeException.
    ''' </summary>
    Dim SplitTxtMinus(100) As String
    Dim SplitTxtPsik(100) As String

    ''' <summary>
    ''' Expected id and family, father and mother names for one tbl_fam row.
    ''' checkSomeImportantFamilyRecord loads them before each call to CheckMyFamilyFamRecords, which
    ''' compares against them.
    ''' </summary>
    Dim MyFamilyFamRecordsIdCheck As Integer
    Dim MyFamilyFamRecordsFatherNameCheck As String
    Dim MyFamilyFamRecordsMotherNameCheck As String
    Dim MyFamilyFamRecordsFamilyNameCheck As String
    Dim MyFamilyFamRecordsCheck As Boolean

    ''' <summary>
    ''' Count of tbl_user rows read by GarosFamOrderCheckNum.
    ''' </summary>
    Dim gMaxRows As Integer
    ''' <summary>
    ''' User ids copied out of the dataset before it is cleared for the per-user queries. The array
    ''' holds 100001 entries, which bounds the user table this code can handle.
    ''' </summary>
    Dim gUserId(100000) As Integer

    ''' <summary>
    ''' Splits xSplit on commas and appends the parts to SplitTxtPsik after the current counter. For
    ''' example, "a,b" with the counter at 0 fills slot 1 with "a" and slot 2 with "b", leaving the
    ''' counter at 2. An empty xSplit still yields one empty part.
    ''' </summary>
    Private Sub SplitterPsik()
        Dim xDelim As String
        Dim aTmpArr() As String
        Dim sTmp As String

        xDelim = xSplit
        aTmpArr = xDelim.Split(CType(",", Char))
        For Each sTmp In aTmpArr
            iSplitPsik = iSplitPsik + 1
            SplitTxtPsik(iSplitPsik) = sTmp
        Next

    End Sub
    ''' <summary>
    ''' Same as SplitterPsik but splits on hyphens and fills SplitTxtMinus; "1-2-3" from a zero
    ''' counter fills slots 1 to 3.
    ''' </summary>
    Private Sub SplitterMinus()
        Dim xDelim As String
        Dim aTmpArr() As String
        Dim sTmp As String

        xDelim = xSplit
        aTmpArr = xDelim.Split(CType("-", Char))
        For Each sTmp In aTmpArr
            iSplitMinus = iSplitMinus + 1
            SplitTxtMinus(iSplitMinus) = sTmp
        Next

    End Sub

    ''' <summary>
    ''' Re-stamps the license record from today's date. In the LicenseEdit8 row it writes three
    ''' values encrypted with LicCrypkey and built from DateD, DateM and DateY into columns 3, 9 and
    ''' 11, puts DateCurrent in column 12 and zeroes columns 8 and 10. It then stores an encrypted
    ''' Password value through UpdateOneInfoOfApplication. Loader calls it only when
    ''' GetApplicationLicenseInfo did not report "Demo", and reads the license info again right
    ''' after.
    ''' </summary>
    Private Sub key()

        Dim dateD1 As String
        Dim dateD2 As String
        Dim dateM1 As String
        Dim dateM2 As String
        Dim dateY1 As String
        Dim dateY2 As String
        Dim dateY3 As String
        Dim dateY4 As String
        Dim serialN1 As String
        Dim serialN2 As String
        Dim serialN3 As String
        Dim serialN4 As String
        Dim serialN5 As String
        Dim serialN6 As String
        Dim serialN7 As String
        Dim serialN8 As String
        Dim serialN9 As String

        Dim iUser As Integer

        dateD1 = Val(Mid(DateD, 1, 1))
        dateD2 = Val(Mid(DateD, 2, 1))
        dateM1 = Val(Mid(DateM, 1, 1))
        dateM2 = Val(Mid(DateM, 2, 1))
        dateY1 = Val(Mid(DateY, 1, 1))
        dateY2 = Val(Mid(DateY, 2, 1))
        dateY3 = Val(Mid(DateY, 3, 1))
        dateY4 = Val(Mid(DateY, 4, 1))
        ' Str gives a leading space for non-negative numbers, so positions 2 to 10 skip the sign
        ' slot. For example, Str(123456789) is " 123456789". The next license check overwrites
        ' HDSerial through getHDserial, in a layout without that slot.
        HDSerial = Str(GetSerialNumber("C:\"))
        serialN1 = Val(Mid(HDSerial, 2, 1))
        serialN2 = Val(Mid(HDSerial, 3, 1))
        serialN3 = Val(Mid(HDSerial, 4, 1))
        serialN4 = Val(Mid(HDSerial, 5, 1))
        serialN5 = Val(Mid(HDSerial, 6, 1))
        serialN6 = Val(Mid(HDSerial, 7, 1))
        serialN7 = Val(Mid(HDSerial, 8, 1))
        serialN8 = Val(Mid(HDSerial, 9, 1))
        serialN9 = Val(Mid(HDSerial, 10, 1))

        ' The connection is opened only if closed, so a caller that already holds it open is not
        ' disturbed. It is closed again after the loop.
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_sys "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        MaxRows = ds.Tables("sys").Rows.Count
        For iUser = 0 To MaxRows - 1

            ' Column 1 holds the system-entry name; only the LicenseEdit8 row has its values
            ' replaced.
            If ds.Tables("sys").Rows(iUser).Item(1) = "LicenseEdit8" Then

                ' All three date-built values depend on Loader having set DateD, DateM and DateY
                ' first. Calling key() before Loader would encrypt empty date parts.
                Dim tUpdatePass = "6985554515" & DateY & "30" & DateD & "5" & DateM & "000000"
                ds.Tables("sys").Rows(iUser).Item(3) = Crypto.Encrypt(tUpdatePass, LicCrypkey)

                Dim tUpdatePassX = "3265" & DateD & "30" & DateM & "3000" & DateY & "!!e!"
                ds.Tables("sys").Rows(iUser).Item(9) = Crypto.Encrypt(tUpdatePassX, LicCrypkey)

                Dim UpdatePassS = DateM & DateY & "K#?15120484ppo^^^4345454"
                ds.Tables("sys").Rows(iUser).Item(11) = Crypto.Encrypt(UpdatePassS, LicCrypkey)

                ds.Tables("sys").Rows(iUser).Item(12) = DateCurrent
                ds.Tables("sys").Rows(iUser).Item(8) = "0"
                ds.Tables("sys").Rows(iUser).Item(10) = "0"
                ' OleDbCommandBuilder gives da the UPDATE commands that Update needs. This works
                ' only because the SELECT returns a key column the builder can use. Each Update
                ' writes back every changed row of the table.
                Dim cb As New OleDbCommandBuilder(da)
                da.Update(ds, "sys")
            End If

            ' The LicenseView8 row gets no changes, so this Update only flushes what is already
            ' pending.
            If ds.Tables("sys").Rows(iUser).Item(1) = "LicenseView8" Then


                Dim cb As New OleDbCommandBuilder(da)
                da.Update(ds, "sys")
            End If


        Next iUser
        If con.State = ConnectionState.Open Then con.Close()


        ' Inputs to UpdateOneInfoOfApplication are passed through these shared fields. They must
        ' all be set before the call, because they keep whatever earlier caller values they held.
        TblSysFixStr = "Password"
        TblSysNum1 = 0
        TblSysNum2 = 11

        ' The Password value is built from a fixed prefix plus the day, month and year strings,
        ' then encrypted with the license key.
        Dim UpdatePass = "2014" & DateD & DateM & DateY
        TblSysVar1 = "0"
        TblSysVar2 = Crypto.Encrypt(UpdatePass, LicCrypkey)

        UpdateOneInfoOfApplication()

    End Sub

    ''' <summary>
    ''' Sets the application identity and version, applies right-to-left layout, and rejects
    ''' unsupported system date formats by ending the process. It then sets the crypt keys, shows
    ''' the form and starts the folder check that leads to Loader.
    ''' </summary>
    Private Sub frmFirst_Load(sender As Object, e As EventArgs) Handles Me.Load
        FormFocus = "Start"

        lblAppStr = "FamilyBookPro"

        verStr = "7.0.4"
        verNum = 702
        verDate = "03.08.2016"

        ' lblAppStr is assigned just above, so the FamilyBookPro branch is the one taken. The
        ' other branch switches the title font and captures the command line for LoadViewPath.
        If lblAppStr = "FamilyBookPro" Then
            lblFamilyBookPro.Text = "FamilyBookPro"
        Else
            lblFamilyBookPro.Text = "FamilyBookView"
            lblFamilyBookPro.Font = New Font("David", 52, FontStyle.Bold)
            commandGet = Command()
        End If

        Me.RightToLeft = Windows.Forms.RightToLeft.Yes

        ' GetSystemDateFormat fills DateStrFormatM. Loader uses it to choose a day-first layout
        ' for "m" and "my" or a month-first layout for "s" and "sy".
        GetSystemDateFormat()
        LoadInputLanguage()

        ' "my" and "sy" are refused. Timer1 is stopped first so no tick runs while the message is
        ' up, and End then stops the process without closing forms. aLangTemp comes from
        ' LoadInputLanguage, so the message follows the detected input language.
        If DateStrFormatM = "my" Or DateStrFormatM = "sy" Then
            Timer1.Enabled = False
            If aLangTemp = "Heb" Then
                MsgBox("תבנית התאריך של המערכת ddmmyyלא נתמכת. התוכנה תיסגר ")
            End If
            If aLangTemp = "Eng" Then
                MsgBox("System Date Format ddmmyy Is Not Supported. The Application will End")
            End If

            End
        End If

        ' Keys for Crypto.Decrypt and Encrypt in the license methods. They must be set before
        ' Loader runs, because every license read and write uses them.
        HdCrypkey = "<HD_CRYPT_KEY>"
        DateCrypkey = "<DATE_CRYPT_KEY>"
        LicCrypkey = "<LICENSE_CRYPT_KEY>"


        ' Pending window messages are processed before the form is shown. Show is skipped if the
        ' form was disposed meanwhile, since showing a disposed form throws.
        Application.DoEvents()
        If Me.IsDisposed Then
        Else
            Me.Show()
        End If

        ' Decides between the missing-files dialog and starting Timer2, which leads to Loader.
        CheckIfMiss()
        Application.DoEvents()


    End Sub
    ''' <summary>
    ''' Stops Timer2 so Loader cannot start while files are missing, drops the form from the taskbar
    ''' and opens the search dialog modally. The dialog learns what is missing from WhatMiss.
    ''' </summary>
    Private Sub ShowMiss()
        Timer2.Enabled = False
        Me.ShowInTaskbar = False
        frmFirsSearch.ShowDialog()
    End Sub
    ''' <summary>
    ''' Reads the data root from the FBFileLocation key of FamilyBookConfig.ini in the current
    ''' working directory, then derives every subfolder path from it. AppPath is the working
    ''' directory, which need not match the executable's folder.
    ''' </summary>
    Private Sub LoadPaths()
        Dim ImportFileLocation As String
        AppPath = System.Environment.CurrentDirectory
        Dim myIni As New IniFile(AppPath & "\FamilyBookConfig.ini")
        ImportFileLocation = myIni.ReadValue("Default", "FBFileLocation")
        FBFileLocation = ImportFileLocation

        setAllPath()
    End Sub
    ''' <summary>
    ''' Derives all data-folder paths from FBFileLocation and the fixed ones from AppPath. It must
    ''' run again whenever FBFileLocation changes; for example, "D:\FB\FBFiles" gives
    ''' "D:\FB\FBFiles\FBPictures" and "D:\FB\FBFiles\FBData\Maps".
    ''' </summary>
    Private Sub setAllPath()

        FBPicFolderLocation = FBFileLocation & "\FBPictures"
        FBPicDefFolderLocation = AppPath & "\FBPicturesDef"
        FBVidFolderLocation = FBFileLocation & "\FBVideo"
        FBMp3FolderLocation = FBFileLocation & "\FBSound"
        FBMyFamilyFilesLocation = FBFileLocation & "\OldFiles"
        FBDataFolderLocation = FBFileLocation & "\FBData"
        FBDataMapFolderLocation = FBDataFolderLocation & "\Maps"
        FBDataSeqFolderLocation = FBDataFolderLocation & "\Seq"
        FBIconPath = AppPath & "\FBIcon"


    End Sub
    ''' <summary>
    ''' Path setup for the view variant. The data root comes from the command line when one was
    ''' captured, otherwise from the FB_ViewFileLocation ini key. The subfolder paths are then built
    ''' exactly as setAllPath builds them.
    ''' </summary>
    Private Sub LoadViewPath()
        Dim ImportFileLocation As String
        AppPath = System.Environment.CurrentDirectory

        ' An unset commandGet also compares equal to "" in Visual Basic, so the ini branch covers
        ' both.
        If commandGet = "" Then
            Dim myIni As New IniFile(AppPath & "\FamilyBookConfig.ini")
            ImportFileLocation = myIni.ReadValue("Default", "FB_ViewFileLocation")
        Else
            ImportFileLocation = commandGet
        End If

        FBFileLocation = ImportFileLocation

        FBPicFolderLocation = FBFileLocation & "\FBPictures"
        FBPicDefFolderLocation = AppPath & "\FBPicturesDef"
        FBVidFolderLocation = FBFileLocation & "\FBVideo"
        FBMp3FolderLocation = FBFileLocation & "\FBSound"
        FBMyFamilyFilesLocation = FBFileLocation & "\OldFiles"
        FBDataFolderLocation = FBFileLocation & "\FBData"
        FBDataMapFolderLocation = FBDataFolderLocation & "\Maps"
        FBDataSeqFolderLocation = FBDataFolderLocation & "\Seq"
        FBIconPath = AppPath & "\FBIcon"



    End Sub

    ''' <summary>
    ''' Resolves the data root and checks that the expected files and folders exist. A missing root,
    ''' database or pictures folder opens the search dialog. Other missing folders only record their
    ''' name in WhatMiss, so the last one checked wins and no dialog appears. Ending with Timer2
    ''' enabled lets Loader start.
    ''' </summary>
    Private Sub CheckIfMiss()
        Dim FBFilelen As Integer
        Dim FBFileFivelen As String
        Dim FBFileSixlen As String

        If lblAppStr = "FamilyBookPro" Then
            LoadPaths()
        End If

        If lblAppStr = "FamilyBookView" Then
            LoadViewPath()
        End If

        ' Len of an unset string is 0, so a missing ini value is handled as an empty root.
        FBFilelen = Len(FBFileLocation)

        If FBFilelen <> 0 Then

            ' One variable holds the last 7 characters and the other the last 13, matching the
            ' lengths of "FBFiles" and "FamilyBookPro".
            FBFileFivelen = Strings.Right(FBFileLocation, 7)
            FBFileSixlen = Strings.Right(FBFileLocation, 13)
            ' The root must exist and end with one of the two folder names; "C:\Data\MyTree" is
            ' rejected even if it exists.
            If System.IO.Directory.Exists(FBFileLocation) = True And (FBFileFivelen = "FBFiles" Or FBFileSixlen = "FamilyBookPro") Then

                ' For a root ending in FamilyBookPro the data folder one level down is used. For
                ' example, "C:\Apps\FamilyBookPro" becomes "C:\Apps\FamilyBookPro\FBFiles", and
                ' the paths are rebuilt.
                If FBFileSixlen = "FamilyBookPro" Then
                    FBFileLocation = FBFileLocation & "\FBFiles"
                    setAllPath()
                End If
            Else

                WhatMiss = "FBFiles"
                ShowMiss()
                Exit Sub

            End If
        Else
            WhatMiss = "FBFiles"
            ShowMiss()
            Exit Sub
        End If
        ' The database must sit directly in the resolved root, because Loader builds its
        ' connection string from the same path.
        If System.IO.File.Exists(FBFileLocation & "\" & "FamilyBookDataBase.mdb") = True Then

        Else
            WhatMiss = "FamilyBookDataBase.mdb"
            ShowMiss()
            Exit Sub
        End If

        ' Unlike the checks above, this one has no Exit Sub. After the modal dialog closes,
        ' execution continues and the last line enables Timer2 again.
        If System.IO.Directory.Exists(FBPicFolderLocation) = True Then

        Else
            WhatMiss = "FBPictures"
            ShowMiss()
        End If

        ' These later checks only record WhatMiss and do not stop startup.
        If System.IO.Directory.Exists(FBPicDefFolderLocation) = True Then

        Else
            WhatMiss = "FBPicturesDef"

        End If

        If System.IO.Directory.Exists(FBVidFolderLocation) = True Then

        Else
            WhatMiss = "FBVideo"

        End If

        If System.IO.Directory.Exists(FBMp3FolderLocation) = True Then

        Else
            WhatMiss = "FBMp3"

        End If

        If System.IO.Directory.Exists(FBDataFolderLocation) = True Then

        Else
            WhatMiss = "FBData"

        End If

        If System.IO.Directory.Exists(FBDataMapFolderLocation) = True Then

        Else
            WhatMiss = "FBMaps"

        End If

        If System.IO.Directory.Exists(FBDataSeqFolderLocation) = True Then

        Else
            WhatMiss = "FBSeq"

        End If

        ' Timer2's handler calls Loader from its second tick, which gives the form time to paint
        ' first.
        Timer2.Enabled = True

    End Sub

    ''' <summary>
    ''' Main startup sequence, run once. It builds today's date strings and Hebrew-date numbers,
    ''' connects to the database, loads settings and colours, and works out the license state. It
    ''' then applies one-time data migrations and defaults, checks for PowerPoint, and opens the
    ''' language dialog when no language is stored.
    ''' </summary>
    Private Sub Loader()
        Dim myIni As IniFile
        Dim ImportFileLocation As String
        Dim tipatDate As Integer
        Dim tipatMonth As Integer
        Dim tipatNumDayMonth As Integer
        Dim tipatDay As Integer
        Dim tipatMd As String
        Dim tipatMm As String
        Dim StDate As DateTime
        Dim DateCurrentStrEn As String
        Dim DateCurrentStrMonthEn As String
        Dim DateCurrentStrDayEn As String
        Dim DateCurrentStrYearEn As String
        Dim dateEn As DateTime
        Dim dayEn As Int16
        Dim dateTp1 As DateTime


        ' Timer2 keeps ticking after the first call, so this flag is what keeps the sequence to
        ' one run.
        If loaderDone = True Then Exit Sub

        loaderDone = True

        ' Today's date is formatted and parsed back, then cut at fixed positions. For example, 5
        ' March 2016 in the day-first layout is "05/03/2016", giving DateD "05", DateM "03" and
        ' DateY "2016".
        If DateStrFormatM = "m" Or DateStrFormatM = "my" Then

            DateCurrent = CType((Format(Date.Today, "dd/MM/yyyy")), Date)

            DateCurrentStr = Format((DateCurrent), "dd/MM/yyyy")

            DateD = Mid(DateCurrentStr, 1, 2)
            DateM = Mid(DateCurrentStr, 4, 2)
            DateY = Mid(DateCurrentStr, 7, 4)

        End If

        ' In the month-first layout the same day is "03/05/2016", so the day is taken from
        ' position 4 and the month from position 1.
        If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then

            DateCurrent = CType((Format(Date.Today, "MM/dd/yyyy")), Date)
            DateCurrentStr = Format((DateCurrent), "MM/dd/yyyy")

            DateD = Mid(DateCurrentStr, 4, 2)
            DateM = Mid(DateCurrentStr, 1, 2)
            DateY = Mid(DateCurrentStr, 7, 4)

        End If

        ' Hour, second and minute are padded to two digits, so 9:05 gives "09" and "05".
        timeH = Format(Hour(Now), "00")
        timeS = Format(Second(Now), "00")
        timeM = Format(Minute(Now), "00")
        ' DateTextGandH is the input of DateGtoHFunction. The code then treats the same field as
        ' the Hebrew text, copies it to StrHebrewDateString and lets HebrewDateToNumber fill
        ' FullHeberewDateNumber. That three-step order repeats below for the first and last day of
        ' the month.
        DateTextGandH = DateD & "/" & DateM & "/" & DateY
        If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then DateTextGandH = DateM & "/" & DateD & "/" & DateY
        CurrentEngDate = DateTextGandH

        DateGtoHFunction()

        CurrentEngDate = System.DateTime.Today
        StrHebrewDateString = DateTextGandH
        CurrentHebDate = DateTextGandH
        HebrewDateToNumber()

        CurrentFullHeberewDateNumber = FullHeberewDateNumber

        ' The same conversion for the first day of the current month gives
        ' StartFullHeberewDateNumber.
        DateTextGandH = "01" & "/" & DateM & "/" & DateY
        If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then DateTextGandH = DateM & "/01/" & DateY
        DateGtoHFunction()
        StrHebrewDateString = DateTextGandH
        HebrewDateToNumber()
        StartFullHeberewDateNumber = FullHeberewDateNumber

        Dim dateToValidateTpy As Integer
        Dim dateToValidateTpm As Integer
        Dim dateToValidateTpd As Integer

        ' DaysInMonth gives the last day; for 2016 and month 2 it returns 29, so the text becomes
        ' "29/02/2016" and gives EndFullHeberewDateNumber.
        dateToValidateTpy = CType(DateY, Integer)
        dateToValidateTpm = CType(DateM, Integer)
        dateToValidateTpd = DateTime.DaysInMonth(dateToValidateTpy, dateToValidateTpm)

        DateTextGandH = dateToValidateTpd & "/" & DateM & "/" & DateY
        If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then DateTextGandH = DateM & "/" & dateToValidateTpd & "/" & DateY
        DateGtoHFunction()
        StrHebrewDateString = DateTextGandH
        HebrewDateToNumber()
        EndFullHeberewDateNumber = FullHeberewDateNumber

        myIni = New IniFile(AppPath & "\FamilyBookConfig.ini")

        ImportFileLocation = myIni.ReadValue("Default", "FBPicExploreLocation")
        FBPicExploreLocation = ImportFileLocation

        ' The connection targets the database file in the resolved root. DbProvider supplies the
        ' provider prefix, so con cannot be used before this line.
        DbSource = "Data Source=" & FBFileLocation & "\FamilyBookDataBase.mdb; Jet OLEDB:Database Password=<DB_PASSWORD>;"
        con.ConnectionString = DbProvider & DbSource

        ' Sentinel values: "None" or 1000 mark settings that GetApplicationInfo did not replace.
        ' Any still present after it triggers the default writes further down.
        keyDone = "False"
        ShowHebDates = "None"
        ShowUserPicInFam = "None"
        StartFamName = "None"
        SetSize = "None"
        PicTiming = 1000
        DateSyntaxInt = 1000
        UserBigPic = "None"
        ShowEventsBy = "None"
        ChangeUserPic = "None"
        CopyPicBackup = "None"
        ColorSet = "None"
        changePartOfDate = "None"
        LicenseEdit8Key = "None"
        LicenseView8Key = "None"
        GarosFamOrder = "None"


        GetApplicationInfo()

        ColorSelectInt = ColorSelectIntSet

        ' A stored colour of 0 selects the default palette; otherwise the value is read as an ARGB
        ' integer.
        If ColorSelectInt = 0 Then
            DefColor()
        Else
            colorPicFromDialog = Color.FromArgb(ColorSelectIntSet)
            SetColorHighLow()
        End If

        GetApplicationLicenseTitleAdded()

        ' Only "Heb" and "Eng" are taken as a stored language; anything else leaves the detected
        ' input language in place and brings up the language dialog at the end.
        If aLang = "Heb" Or aLang = "Eng" Then
            SetaLang = aLang
            aLangTemp = aLang
        End If

        SetFormLang()

        ' Timer3 animates the wait label while the rest of the sequence runs.
        Timer3.Enabled = True

        ' DBWrite is reset, then set by the probe of the FBData folder; only a successful probe
        ' lets WriteEnterDate run later.
        DBWrite = False
        checkpathAddFile()
        ' Missing license rows are created first, because the license methods read Rows(0) of
        ' their queries and would throw on an empty result.
        If LicenseEdit8Key = "None" Then
            TblSysFixStr = "LicenseEdit8"
            TblSysVar1 = "0"
            writeTblSysFixNewLicense()
        End If
        If LicenseView8Key = "None" Then
            TblSysFixStr = "LicenseView8"
            TblSysVar1 = "0"
            writeTblSysFixNewLicense()
        End If


        ' The family key is checked first. On a match keyDone becomes "Family" and the whole
        ' license block below is skipped.
        GetFamilyLicneseFull()
        Application.DoEvents()

        ' Timer1 opens the main forms, so it runs only when a language is already known.
        If aLang = "Heb" Or aLang = "Eng" Then
            Timer1.Enabled = True
        Else
        End If


        ' License chain. A non-Demo state re-stamps the record through key() and re-reads it, then
        ' runs GetLicneseFull, GetLicnesePeriod (for full states only) and checkLicense. A Demo
        ' state computes trial days from the registration date instead.
        If keyDone = "Family" Then
        Else
            GetApplicationLicenseInfo()

            If keyDone = "Demo" Then


            Else

                Application.DoEvents()
                key()
                GetApplicationLicenseInfo()

            End If

            If keyDone = "Demo" Then

            Else
                GetLicneseFull()
                If licenseStatus = "full" Or licenseStatus = "fullView" Then
                    GetLicnesePeriod()
                End If
                checkLicense()
            End If

            If keyDone = "Demo" Then

                CheckNumberOfFamilies()
                CheckNumberOfFamiliesInKey()
                Dim DayT1Key As String
                Dim DayT2Key As String
                Dim DayT2 As String
                Dim DayT1 As String
                Dim DateInserted As String
                Dim Date5_9 As String
                Dim Date9_13 As String
                Dim datetp As Date
                Dim datetk As Date
                Dim daytimeLic As Integer
                Dim dayT As Integer

                ' When licenseStatus is already "no" with ErrorCodeNum 14, the trial calculation
                ' and the date write are skipped.
                If licenseStatus = "no" And ErrorCodeNum = 14 Then
                    GoTo licenseDone
                End If

                CheckFamily3RecordAdd()

                ' Stored dates are ddMMyyyy and are reordered to yyyyMMdd so that plain string
                ' comparison orders them by date. For example, "10062013" becomes "20130610",
                ' which sorts after today's "20130605".
                DayT2Key = Mid(DateKeyLastAccess, 5, 4) & Mid(DateKeyLastAccess, 3, 2) & Mid(DateKeyLastAccess, 1, 2) '20130610
                DayT1Key = Mid(DateKeyRegister, 5, 4) & Mid(DateKeyRegister, 3, 2) & Mid(DateKeyRegister, 1, 2) '20130610

                DayT2 = DateY & DateM & DateD

                ' When the last recorded access is today or later, the 30-day window from
                ' registration decides. Otherwise the status starts as "yeEdit" and the general
                ' day bands below apply.
                If DayT2Key >= DayT2 Then


                    ' The end of the window (registration plus 30 days) is passed through text and
                    ' split into year, month and day. The string-to-date conversions follow the
                    ' current culture, and the escaped slash forces a literal "/".
                    Date5_9 = DateKeyRegisterDate.AddDays(30)
                    datetk = CType(Date5_9, Date)
                    DayT1 = datetk.ToString("dd\/MM\/yyyy")

                    Dim date_1 As Date = New Date(Mid(DayT1, 7, 4), Mid(DayT1, 4, 2), Mid(DayT1, 1, 2))
                    Dim date_2 As Date = New Date(DateY, DateM, DateD)
                    Dim value As Int16
                    ' Compare returns a positive value when the window end is later than today,
                    ' meaning the window is still open.
                    value = Date.Compare(date_1, date_2)
                    If value > 0 Then
                        daytimeLic = Format(DateDiff("d", DateKeyRegisterDate, DateCurrent), "#,#0")
                        DayTime = 30 - daytimeLic
                        ' Bands on the remaining days: below -60 blocks editing and viewing, 0 or
                        ' less blocks editing, and anything else gives the trial status for this
                        ' variant.
                        If DayTime < -60 Then
                            licenseStatus = "noEditView"
                            GoTo daytimeCheck
                        End If
                        If DayTime <= 0 Then
                            licenseStatus = "noEdit"
                            GoTo daytimeCheck
                        End If
                        If lblAppStr = "FamilyBookPro" Then
                            licenseStatus = "yeEdit"
                        End If
                        If lblAppStr = "FamilyBookView" Then
                            licenseStatus = "yeView"
                        End If
                        GoTo daytimeCheck
                    Else
                        ' Once the window has passed, the status is set and the jump to
                        ' licenseDone skips the access-date write.
                        If lblAppStr = "FamilyBookPro" Then
                            licenseStatus = "noEdit"
                        End If
                        If lblAppStr = "FamilyBookView" Then
                            licenseStatus = "noEditView"
                        End If
                        GoTo licenseDone
                    End If
                Else
                    licenseStatus = "yeEdit"

                End If
                ' The number of days is passed through "#,#0" text and back to an integer; for
                ' counts under 1000 the text is just the digits.
                daytimeLic = Format(DateDiff("d", DateKeyRegisterDate, DateCurrent), "#,#0")
                DayTime = 30 - daytimeLic

                ' Bands on the days since registration. For example, 40 days gives DayTime -10
                ' and, being over 31, gives "noEdit"; 10 days gives DayTime 20 and "yeEdit" for
                ' FamilyBookPro; 31 days gives DayTime -1 and "no".
                If daytimeLic > 91 Then
                    licenseStatus = "noEditView"
                ElseIf daytimeLic > 31 Then
                    licenseStatus = "noEdit"
                Else

                    If DayTime <= 0 Then
                        licenseStatus = "no"
                    Else
                        If lblAppStr = "FamilyBookPro" Then
                            licenseStatus = "yeEdit"
                        End If

                        If lblAppStr = "FamilyBookView" Then
                            licenseStatus = "yeView"
                        End If

                    End If

                End If
            End If
' Both the non-Demo path and the trial path reach here. The encrypted access date is refreshed
' only when the FBData probe succeeded.
daytimeCheck:
            If DBWrite = True Then
                WriteEnterDate()

            End If
        End If
licenseDone:

        ' A family license is confirmed against fixed family records, which may turn the status to
        ' "no" with code 13.
        If UserLicense = "MyFamily" Then
            checkSomeImportantFamilyRecord()
        End If

        ' The license labels are built from the final status. The form text is set again because
        ' aLangTemp may have changed after the stored language was read.
        licenseMessage()

        SetFormLang()

        Application.DoEvents()

        ' The keyboard follows the chosen language; HebrewInput and EnglishInput are whatever
        ' LoadInputLanguage found.
        If aLang = "Heb" Then
            InputLanguage.CurrentInputLanguage = HebrewInput
            Me.RightToLeft = Windows.Forms.RightToLeft.Yes
        End If

        If aLang = "Eng" Then


            InputLanguage.CurrentInputLanguage = EnglishInput

        End If

        ' First one-time migration of Hebrew dates. The Heshvan fixes rewrite the text and
        ' numbers, the precision-aware pass recomputes the numbers, and the last two rebuild them
        ' from the text. Storing the flag as "1" keeps these from running again on this database.
        If HebDateNumFixSet = False Then
            FixHesvanUser()
            FixHesvanFam()
            FixUserHebDates()
            FixFamilyHebDates()
            FixUserHebDate()
            FixFamilyHebDate()
            TblSysFixStr = "HebDateNumFix"
            TblSysVar1 = "1"
            writeTblSysFix()

        End If


        ' The second flag re-runs only the precision-aware recomputation, for databases that
        ' already had the first migration.
        If HebDateNumFixSet2 = False Then

            FixUserHebDates()
            FixFamilyHebDates()

            TblSysFixStr = "HebDateNumFix2"
            TblSysVar1 = "1"
            writeTblSysFix()

        End If

        ' Machine details are written once, when no stored computer info was loaded.
        If computerInfoIsSet = False Then

            TblSysFixStr = "ComputerInfo"
            WriteAllComputerInfo()

        End If

        ' Each block below writes a default for a setting still at its "None" or 1000 mark and
        ' sets the in-memory value to it.
        If DateSyntaxInt = 1000 Then

            TblSysFixStr = "DateSyntax"
            TblSysVar1 = CType(0, String)
            writeTblSysFix()
            DateSyntaxInt = 0

        End If

        If ShowHebDates = "None" Then

            TblSysFixStr = "ShowHebDates"
            TblSysVar1 = "True"
            writeTblSysFix()
            ShowHebDates = "True"

        End If

        If StartFamName = "None" Then

            TblSysFixStr = "StartFamId"
            TblSysVar1 = "0"
            writeTblSysFix()
            ' The stored value is "0" while the in-memory name becomes empty.
            StartFamName = ""

        End If

        ' An empty string or "0" counts as unset here as well, so such a value is also replaced by
        ' "Full".
        If SetSize = "None" Or SetSize = "" Or SetSize = "0" Then

            TblSysFixStr = "ViewStyle"
            TblSysVar1 = "Full"
            SetSize = "Full"
            writeTblSysFix()

        End If

        If PicTiming = 1000 Then

            TblSysFixStr = "PicTiming"
            TblSysVar1 = CType(3, String)
            writeTblSysFix()
            PicTiming = 3

        End If

        If ShowUserPicInFam = "None" Then

            TblSysFixStr = "ShowUserPicInFam"
            TblSysVar1 = "True"
            writeTblSysFix()
            ShowUserPicInFam = "True"

        End If

        If UserBigPic = "None" Then

            TblSysFixStr = "UserBigPic"
            TblSysVar1 = "True"
            writeTblSysFix()
            UserBigPic = "True"

        End If

        If ShowEventsBy = "None" Then

            TblSysFixStr = "ShowEvents"
            TblSysVar1 = "EngEvents"
            writeTblSysFix()
            ShowEventsBy = "EngEvents"

        End If

        If ChangeUserPic = "None" Then

            TblSysFixStr = "ChangeUserPic"
            TblSysVar1 = "True"
            writeTblSysFix()
            ChangeUserPic = "True"

        End If

        If CopyPicBackup = "None" Then

            TblSysFixStr = "CopyPicBackup"
            TblSysVar1 = "True"
            writeTblSysFix()
            CopyPicBackup = "True"

        End If

        If ColorSet = "None" Then

            TblSysFixStr = "ColorSet"
            TblSysVar1 = "True"
            writeTblSysFix()
            ColorSet = "True"

        End If

        ' The flag is written before the column-22 codes are remapped. changeDatePart must not run
        ' twice, because remapping already-mapped codes changes them again.
        If changePartOfDate = "None" Then

            TblSysFixStr = "changePartOfDate"
            TblSysVar1 = "True"
            writeTblSysFix()

            changeDatePart()

        End If

        ' Writes the flag, then renumbers child-family order numbers through
        ' GarosFamOrderCheckNum.
        If GarosFamOrder = "None" Then

            TblSysFixStr = "GarosFamOrder"
            TblSysVar1 = "True"
            writeTblSysFix()

            GarosFamOrderCheckNum()

        End If
        ' With the EXCEL argument, isInstalled sets ExcelAppExist to True; its return value is not
        ' used here.
        isInstalled(MSApplications.EXCEL)
        CheckPP()
        Application.DoEvents()

        ' Without a stored language the language dialog opens modally. Timer1 is then stopped so
        ' this form does not also open the main forms.
        If aLang = "Heb" Or aLang = "Eng" Then

        Else
            Me.ShowInTaskbar = False
            frmFirstLang.ShowDialog()
            Application.DoEvents()
            Timer1.Enabled = False
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' For every user and for cnumber 21 and 22, reads the matching tbl_child_fam rows. When there
    ''' is more than one, column 9 gets 1, 2, 3 and so on in the order the rows were returned; for
    ''' example, three rows become 1, 2 and 3. A single row is left as it is.
    ''' </summary>
    Private Sub GarosFamOrderCheckNum()

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_user"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "users")
        ' The ids are copied out first, because the ds.Clear inside the loop removes the users
        ' table.
        gMaxRows = ds.Tables("users").Rows.Count

        For iUser = 0 To gMaxRows - 1
            gUserId(iUser) = CType(ds.Tables("users").Rows(iUser).Item(0), Integer)
        Next iUser

        Dim gUsChildFamMaxRows As Integer

        For Yx = 0 To gMaxRows - 1
            For Nx = 21 To 22


                ds.Clear()
                ' OleDb binds "?" placeholders by position, so the two AddWithValue calls must
                ' stay in this order; their names are ignored.
                sql = "SELECT * FROM tbl_child_fam where userid = ? and  cnumber = ?"
                da = New OleDbDataAdapter(sql, con)
                da.SelectCommand.Parameters.AddWithValue("@userid", gUserId(Yx))
                da.SelectCommand.Parameters.AddWithValue("@cnumber", Nx)
                da.Fill(ds, "childfamily")
                gUsChildFamMaxRows = ds.Tables("childfamily").Rows.Count

                If gUsChildFamMaxRows > 1 Then

                    For iUser = 0 To gUsChildFamMaxRows - 1

                        ' Update runs after each row, so the table is written once per changed
                        ' row.
                        ds.Tables("childfamily").Rows(iUser).Item(9) = iUser + 1
                        Dim cb As New OleDbCommandBuilder(da)
                        da.Update(ds, "childfamily")

                    Next iUser

                End If

            Next Nx
        Next Yx

        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Rewrites the four-character code in tbl_user column 22, where position 1 relates to column
    ''' 8, 2 to 9, 3 to 10 and 4 to 11. The mapping is 0 to 1, 2 to 6 and 9 to 8. A 1 becomes 4 only
    ''' when the related column starts with "01/01/"; every other case becomes 9. For example,
    ''' "0219" with column 10 starting "01/01/" becomes "1648".
    ''' </summary>
    Private Sub changeDatePart()

        Dim Md1 As String
        Dim Mm1 As String
        Dim My1 As String
        Dim Mdm1 As String

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()

        sql = "SELECT * FROM tbl_user "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "users")
        MaxRows = ds.Tables("users").Rows.Count
        For iUser = 0 To MaxRows - 1
            ' Each position starts at "9" so any digit not listed, including a 1 whose date lacks
            ' "01/01/", maps to 9.
            Md1 = "9"
            Mm1 = "9"
            My1 = "9"
            Mdm1 = "9"


            If Mid(ds.Tables("users").Rows(iUser).Item(22), 1, 1) = "0" Then
                Md1 = "1"
            End If

            If Mid(ds.Tables("users").Rows(iUser).Item(22), 1, 1) = "1" And Mid(ds.Tables("users").Rows(iUser).Item(8), 1, 6) = "01/01/" Then
                Md1 = "4"
            End If

            If Mid(ds.Tables("users").Rows(iUser).Item(22), 1, 1) = "2" Then
                Md1 = "6"
            End If
            If Mid(ds.Tables("users").Rows(iUser).Item(22), 1, 1) = "9" Then
                Md1 = "8"
            End If


            If Mid(ds.Tables("users").Rows(iUser).Item(22), 2, 1) = "0" Then
                Mm1 = "1"
            End If

            If Mid(ds.Tables("users").Rows(iUser).Item(22), 2, 1) = "1" And Mid(ds.Tables("users").Rows(iUser).Item(9), 1, 6) = "01/01/" Then
                Mm1 = "4"
            End If

            If Mid(ds.Tables("users").Rows(iUser).Item(22), 2, 1) = "2" Then
                Mm1 = "6"
            End If
            If Mid(ds.Tables("users").Rows(iUser).Item(22), 2, 1) = "9" Then
                Mm1 = "8"
            End If

            If Mid(ds.Tables("users").Rows(iUser).Item(22), 3, 1) = "0" Then
                My1 = "1"
            End If

            If Mid(ds.Tables("users").Rows(iUser).Item(22), 3, 1) = "1" And Mid(ds.Tables("users").Rows(iUser).Item(10), 1, 6) = "01/01/" Then
                My1 = "4"
            End If

            If Mid(ds.Tables("users").Rows(iUser).Item(22), 3, 1) = "2" Then
                My1 = "6"
            End If
            If Mid(ds.Tables("users").Rows(iUser).Item(22), 3, 1) = "9" Then
                My1 = "8"
            End If

            If Mid(ds.Tables("users").Rows(iUser).Item(22), 4, 1) = "0" Then
                Mdm1 = "1"
            End If

            If Mid(ds.Tables("users").Rows(iUser).Item(22), 4, 1) = "1" And Mid(ds.Tables("users").Rows(iUser).Item(11), 1, 6) = "01/01/" Then
                Mdm1 = "4"
            End If

            If Mid(ds.Tables("users").Rows(iUser).Item(22), 4, 1) = "2" Then
                Mdm1 = "6"
            End If
            If Mid(ds.Tables("users").Rows(iUser).Item(22), 4, 1) = "9" Then
                Mdm1 = "8"
            End If

            ' The row is written back right away through a command builder created on the current
            ' adapter.
            ds.Tables("users").Rows(iUser).Item(22) = CType((Md1 & Mm1 & My1 & Mdm1), String)
            Dim cb As New OleDbCommandBuilder(da)
            da.Update(ds, "users")

        Next iUser

        If con.State = ConnectionState.Open Then con.Close()

    End Sub
    ''' <summary>
    ''' Loads all tbl_fam rows into the shared dataset and puts their count in MaxRows; con is left
    ''' open.
    ''' </summary>
    Private Sub CheckFamily3RecordAdd()

        Dim FamId(4) As String

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()

        sql = "SELECT * FROM tbl_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "familys")
        MaxRows = ds.Tables("familys").Rows.Count

    End Sub

    ''' <summary>
    ''' Sets ExcelAppExist to True for the EXCEL argument and False otherwise. It returns, as an
    ''' untyped value, whether HKEY_CLASSES_ROOT has a Word.Application key.
    ''' </summary>
    Public Function isInstalled(ByVal App As MSApplications)
        Dim root As RegistryKey
        Dim k As RegistryKey

        ExcelAppExist = False

        Select Case App
            Case MSApplications.EXCEL
                ExcelAppExist = True

        End Select

        root = Registry.ClassesRoot
        k = root.OpenSubKey("Word.Application")

        Return (Not k Is Nothing)

    End Function
    ''' <summary>
    ''' Checks whether PowerPoint can be started through COM. Success sets PPsAppExist to True and
    ''' releases the COM reference; any failure jumps to the handler, which sets it to False.
    ''' </summary>
    Private Sub CheckPP()

        Dim PPApp As Object

        On Error GoTo err_ppt
        PPApp = CreateObject("PowerPoint.Application")

        Application.DoEvents()

        PPsAppExist = True
        ' Errors are ignored from here on, so a failing release cannot reach err_ppt and undo the
        ' True result.
        On Error Resume Next
        System.Runtime.InteropServices.Marshal.ReleaseComObject(PPApp)
        Exit Sub

err_ppt:
        PPsAppExist = False

    End Sub

    ''' <summary>
    ''' Same style of check for Excel: creating the application and adding a workbook without error
    ''' sets ExcelAppExist to True, and any error sets it to False.
    ''' </summary>
    Private Sub CheckExcel()

        Dim oExcel As Excel.Application
        Dim oBook As Excel.Workbook

        'Start a new workbook in Excel.
        On Error GoTo err_handler
        oExcel = New Excel.Application

        'Add a new workbook.
        oBook = oExcel.Workbooks.Add
        Application.DoEvents()

        ExcelAppExist = True
        Exit Sub
err_handler:
        ExcelAppExist = False

    End Sub

    ''' <summary>
    ''' Finds users whose Hebrew date text has the month word in the condition as its second word.
    ''' Each such date is regenerated from its Gregorian column. Column 19 holds two 9-character
    ''' numbers: the first half goes with column 14 and column 8, the second with column 12 and
    ''' column 11.
    ''' </summary>
    Private Sub FixHesvanUser()
        Dim iUser As Integer
        Dim DateStrMonthButLast As String
        Dim UpdatePass As String

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_user "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "users")
        MaxRows = ds.Tables("users").Rows.Count
        For iUser = 0 To MaxRows - 1

            ' SplitBySpace.Main reads StrSplitBySpace and leaves its words in StrSplictStr, so the
            ' input must be set just before each call.
            StrSplitBySpace = ds.Tables("users").Rows(iUser).Item(14)
            SplitBySpace.Main()
            If StrSplictStr(2) = "בחשון" Then
                DateTextGandH = ds.Tables("users").Rows(iUser).Item(8)
                DateGtoHFunction()
                StrHebrewDateString = DateTextGandH
                HebrewDateToNumber()

                ds.Tables("users").Rows(iUser).Item(14) = DateTextGandH
                ' Only the first nine characters are replaced: the new number plus characters 10
                ' to 18 of the existing value.
                DateStrMonthButLast = Mid(ds.Tables("users").Rows(iUser).Item(19), 10, 9)
                ds.Tables("users").Rows(iUser).Item(19) = FullHeberewDateNumber & DateStrMonthButLast
                Dim cb As New OleDbCommandBuilder(da)
                da.Update(ds, "users")

            End If
            StrSplitBySpace = ds.Tables("users").Rows(iUser).Item(12)
            SplitBySpace.Main()
            If StrSplictStr(2) = "בחשון" Then
                DateTextGandH = ds.Tables("users").Rows(iUser).Item(11)
                DateGtoHFunction()
                StrHebrewDateString = DateTextGandH
                HebrewDateToNumber()

                ds.Tables("users").Rows(iUser).Item(12) = DateTextGandH
                ' Here the first nine characters are kept and the second half is replaced.
                UpdatePass = Mid(ds.Tables("users").Rows(iUser).Item(19), 1, 9)
                ds.Tables("users").Rows(iUser).Item(19) = UpdatePass & FullHeberewDateNumber
                Dim cb As New OleDbCommandBuilder(da)
                da.Update(ds, "users")

            End If

        Next iUser

        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Family version of the Heshvan fix: the text in column 13 is regenerated from the Gregorian
    ''' date in column 5, and column 7 gets the new number.
    ''' </summary>
    Private Sub FixHesvanFam()

        Dim iUser As Integer

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_fam "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "family")
        MaxRows = ds.Tables("family").Rows.Count
        For iUser = 0 To MaxRows - 1

            StrSplitBySpace = ds.Tables("family").Rows(iUser).Item(13)
            SplitBySpace.Main()
            If StrSplictStr(2) = "בחשון" Then
                DateTextGandH = ds.Tables("family").Rows(iUser).Item(5)
                DateGtoHFunction()
                StrHebrewDateString = DateTextGandH
                HebrewDateToNumber()

                ds.Tables("family").Rows(iUser).Item(13) = DateTextGandH
                ds.Tables("family").Rows(iUser).Item(7) = FullHeberewDateNumber
                Dim cb As New OleDbCommandBuilder(da)
                da.Update(ds, "family")

            End If

        Next iUser

        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Recomputes both halves of tbl_user column 19 using the precision digit in column 22:
    ''' position 1 for the date in column 8, position 4 for column 11. Digit 1 calls
    ''' HebrewDateToNumber1, 2 calls HebrewDateToNumber2 and 9 calls HebrewDateToNumber.
    ''' </summary>
    Private Sub FixUserHebDates()
        Dim iUser As Integer
        Dim UpdatePass1 As String
        Dim UpdatePass2 As String

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_user "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "users")
        MaxRows = ds.Tables("users").Rows.Count
        For iUser = 0 To MaxRows - 1

            ' Both existing halves are read first so that a date whose digit matches no branch
            ' keeps its old number.
            UpdatePass1 = Mid(ds.Tables("users").Rows(iUser).Item(19), 1, 9)
            UpdatePass2 = Mid(ds.Tables("users").Rows(iUser).Item(19), 10, 9)

            DateTextGandH = ds.Tables("users").Rows(iUser).Item(8)


            ' "11/11/1111" is the empty-date value here and gives a zero half.
            If DateTextGandH = "11/11/1111" Then
                UpdatePass1 = "000000000"
            Else

                u_StrDSizeS = Mid(ds.Tables("users").Rows(iUser).Item(22), 1, 1)

                DateGtoHFunction()
                StrHebrewDateString = DateTextGandH
                ' The number is preset to the old half, so digits other than 1, 2 and 9 write back
                ' what was already stored.
                FullHeberewDateNumber = UpdatePass1
                If u_StrDSizeS = "1" Then
                    HebrewDateToNumber1()
                End If
                If u_StrDSizeS = "2" Then
                    HebrewDateToNumber2()
                End If
                If u_StrDSizeS = "9" Then
                    HebrewDateToNumber()
                End If
                UpdatePass1 = FullHeberewDateNumber

            End If

            DateTextGandH = ds.Tables("users").Rows(iUser).Item(11)
            If DateTextGandH = "11/11/1111" Then
                UpdatePass2 = "000000000"

            Else
                u_StrDSizeS = Mid(ds.Tables("users").Rows(iUser).Item(22), 4, 1)

                DateGtoHFunction()
                StrHebrewDateString = DateTextGandH
                FullHeberewDateNumber = UpdatePass2
                If u_StrDSizeS = "1" Then
                    HebrewDateToNumber1()
                End If
                If u_StrDSizeS = "2" Then
                    HebrewDateToNumber2()
                End If
                If u_StrDSizeS = "9" Then
                    HebrewDateToNumber()
                End If
                UpdatePass2 = FullHeberewDateNumber

            End If
            ' Both halves are always written together; each is nine characters as long as the
            ' conversions return nine characters.
            ds.Tables("users").Rows(iUser).Item(19) = UpdatePass1 & UpdatePass2

            Dim cb As New OleDbCommandBuilder(da)
            da.Update(ds, "users")

        Next iUser

        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Family version of the precision-aware recomputation. Column 19 holds the precision digit,
    ''' column 5 the Gregorian date, column 13 the Hebrew text and column 7 the number.
    ''' </summary>
    Private Sub FixFamilyHebDates()
        Dim iUser As Integer

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_fam "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "family")
        MaxRows = ds.Tables("family").Rows.Count
        For iUser = 0 To MaxRows - 1

            DateTextGandH = ds.Tables("family").Rows(iUser).Item(5)


            ' For the empty-date value the family gets number "0" and empty text, unlike the nine
            ' zeros used for users.
            If DateTextGandH = "11/11/1111" Then
                FullHeberewDateNumber = "0"
                DateTextGandH = ""
            Else

                u_StrDSizeS = ds.Tables("family").Rows(iUser).Item(19)

                DateGtoHFunction()
                StrHebrewDateString = DateTextGandH
                ' The stored number is preset so that unmatched digits keep it.
                FullHeberewDateNumber = ds.Tables("family").Rows(iUser).Item(7).ToString
                If u_StrDSizeS = "1" Then
                    HebrewDateToNumber1()
                End If
                If u_StrDSizeS = "2" Then
                    HebrewDateToNumber2()
                End If
                If u_StrDSizeS = "9" Then
                    HebrewDateToNumber()
                End If
            End If

            ds.Tables("family").Rows(iUser).Item(13) = DateTextGandH
            ds.Tables("family").Rows(iUser).Item(7) = FullHeberewDateNumber


            Dim cb As New OleDbCommandBuilder(da)
            da.Update(ds, "family")

        Next iUser

        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Tests whether FBData is writable by creating check.txt, or by appending to it when it
    ''' already exists. DBWrite ends True on success. A failure while creating jumps to err_file and
    ''' leaves DBWrite False.
    ''' </summary>
    Private Sub checkpathAddFile()
        Dim theFilepath As String
        theFilepath = (FBFileLocation & "\FBData\check.txt")

        If System.IO.File.Exists(theFilepath) = False Then

            On Error GoTo err_file
            ' Dispose closes the new file's handle at once so it is not held open.
            System.IO.File.Create(theFilepath).Dispose()
            DBWrite = True

            Exit Sub

        Else

            ' For an existing file the append test decides DBWrite.
            checkpathWriteT()
            Exit Sub
        End If
err_file:
        DBWrite = False
    End Sub

    ''' <summary>
    ''' Appends "T" to check.txt, so the file grows by one character each time this runs. An
    ''' exception is swallowed and leaves DBWrite as it was, which is False when called from Loader.
    ''' </summary>
    Private Sub checkpathWriteT()

        Try

            Dim FileFullPath, FileText As String

            FileFullPath = FBFileLocation & "\FBData\check.txt"

            If System.IO.File.Exists(FileFullPath) Then
                FileText = "T"
                ' The third argument True makes WriteAllText append rather than overwrite.
                My.Computer.FileSystem.WriteAllText(FileFullPath, FileText, True)
                DBWrite = True
            Else
                DBWrite = False

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds all of tbl_user column 19 from the Hebrew text columns 14 and 12 using the full
    ''' conversion, with an empty text giving nine zeros. In the first migration it runs after
    ''' FixUserHebDates and replaces that method's result.
    ''' </summary>
    Private Sub FixUserHebDate()

        Dim iUser As Integer
        Dim UpdatePass1 As String
        Dim UpdatePass2 As String

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()

        sql = "SELECT * FROM tbl_user "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "users")
        MaxRows = ds.Tables("users").Rows.Count
        For iUser = 0 To MaxRows - 1
            ' A row whose text column is null makes this comparison throw, which would stop the
            ' migration partway.
            If ds.Tables("users").Rows(iUser).Item(14) <> "" Then
                StrHebrewDateString = ds.Tables("users").Rows(iUser).Item(14)
                HebrewDateToNumber()
                UpdatePass1 = FullHeberewDateNumber
            Else
                UpdatePass1 = "000000000"
            End If
            If ds.Tables("users").Rows(iUser).Item(12) <> "" Then
                StrHebrewDateString = ds.Tables("users").Rows(iUser).Item(12)
                HebrewDateToNumber()
                UpdatePass2 = FullHeberewDateNumber
            Else
                UpdatePass2 = "000000000"

            End If
            ds.Tables("users").Rows(iUser).Item(19) = UpdatePass1 & UpdatePass2
            Dim cb As New OleDbCommandBuilder(da)
            da.Update(ds, "users")

        Next iUser

        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Sets tbl_fam column 15 to the number converted from the Hebrew text in column 13, or nine
    ''' zeros when the text is empty.
    ''' </summary>
    Private Sub FixFamilyHebDate()

        Dim iUser As Integer
        Dim UpdatePass As String
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_fam "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "family")
        MaxRows = ds.Tables("family").Rows.Count
        For iUser = 0 To MaxRows - 1
            If ds.Tables("family").Rows(iUser).Item(13) <> "" Then
                StrHebrewDateString = ds.Tables("family").Rows(iUser).Item(13)
                HebrewDateToNumber()
                UpdatePass = FullHeberewDateNumber
            Else
                UpdatePass = "000000000"

            End If

            ds.Tables("family").Rows(iUser).Item(15) = UpdatePass
            Dim cb As New OleDbCommandBuilder(da)
            da.Update(ds, "family")

        Next iUser

        If con.State = ConnectionState.Open Then con.Close()

    End Sub
    ''' <summary>
    ''' Re-encrypts today's date into column 9 of the LicenseEdit8 row, using the same layout key()
    ''' writes there.
    ''' </summary>
    Private Sub WriteEnterDate()
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()

        sql = "SELECT * FROM tbl_sys"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        MaxRows = ds.Tables("sys").Rows.Count
        For iUser = 0 To MaxRows - 1
            If ds.Tables("sys").Rows(iUser).Item(1).ToString = "LicenseEdit8" Then
                Dim tUpdatePassY = "3265" & DateD & "30" & DateM & "3000" & DateY & "!!e!"
                ds.Tables("sys").Rows(iUser).Item(9) = Crypto.Encrypt(tUpdatePassY, LicCrypkey)
            End If

            ' Update runs for every row, including rows with no changes.
            Dim cb As New OleDbCommandBuilder(da)
            da.Update(ds, "sys")


        Next iUser
        If con.State = ConnectionState.Open Then con.Close()
    End Sub

    ''' <summary>
    ''' Reports a directory as writable when its ReadOnly attribute is clear; access rights are not
    ''' checked. A missing path makes reading the attributes throw.
    ''' </summary>
    Private Function IsDirectoryWritable(ByVal path As String)

        Dim directory As New System.IO.DirectoryInfo(path)
        Dim writable As Boolean
        writable = Not ((directory.Attributes And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly)
        Return writable

    End Function
    ''' <summary>
    ''' Tests database writability by saving a test value into column 3 of the Agent row. Any
    ''' exception, including a missing Agent row at Rows(0), clears both DBWrite and AppPathExist.
    ''' The connection is closed either way.
    ''' </summary>
    Private Sub CheckIfCanWriteToDB()

        Try
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If

            ds.Clear()
            sql = "SELECT * FROM tbl_sys where sysname  = 'Agent' "
            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "sys")
            ds.Tables("sys").Rows(0).Item(3) = "0123123"
            Dim cb As New OleDbCommandBuilder(da)
            da.Update(ds, "sys")

            DBWrite = True
        Catch ex As Exception
            DBWrite = False
            AppPathExist = False
        End Try

        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Checks a fixed list of tbl_fam records, held for ids 1, 2, 3, 9, 13, 20, 22 and 23. The
    ''' status starts at "full", and the loop stops at the first record that no longer matches.
    ''' </summary>
    Private Sub checkSomeImportantFamilyRecord()

        Dim CheckId As Integer

        licenseStatus = "full"

' Each pass raises the id by one; the ids listed above set their expected names and flag, and
' other ids only advance the loop.
nextmCheck:
        CheckId = CheckId + 1
        MyFamilyFamRecordsCheck = False

        If CheckId = 1 Then
            MyFamilyFamRecordsCheck = True

            MyFamilyFamRecordsFatherNameCheck = "אורי"
            MyFamilyFamRecordsMotherNameCheck = "אורית"
            MyFamilyFamRecordsFamilyNameCheck = "אלמוגי"


        End If
        If CheckId = 2 Then
            MyFamilyFamRecordsCheck = True

            MyFamilyFamRecordsFatherNameCheck = "בועז"
            MyFamilyFamRecordsMotherNameCheck = "בתיה"
            MyFamilyFamRecordsFamilyNameCheck = "אלמוגי"


        End If
        If CheckId = 3 Then
            MyFamilyFamRecordsCheck = True

            MyFamilyFamRecordsFatherNameCheck = "גדעון"
            MyFamilyFamRecordsMotherNameCheck = "גילה"
            MyFamilyFamRecordsFamilyNameCheck = "אלמוגי"


        End If

        If CheckId = 9 Then
            MyFamilyFamRecordsCheck = True

            MyFamilyFamRecordsFatherNameCheck = "דורון"
            MyFamilyFamRecordsMotherNameCheck = "דליה"
            MyFamilyFamRecordsFamilyNameCheck = "ברקני"


        End If
        If CheckId = 13 Then
            MyFamilyFamRecordsCheck = True

            MyFamilyFamRecordsFatherNameCheck = "זיו"
            MyFamilyFamRecordsMotherNameCheck = "הילה"
            MyFamilyFamRecordsFamilyNameCheck = "גפני"


        End If
        If CheckId = 20 Then
            MyFamilyFamRecordsCheck = True

            MyFamilyFamRecordsFatherNameCheck = "חגי"
            MyFamilyFamRecordsMotherNameCheck = "ורד"
            MyFamilyFamRecordsFamilyNameCheck = "דקלי"


        End If
        If CheckId = 22 Then
            MyFamilyFamRecordsCheck = True

            MyFamilyFamRecordsFatherNameCheck = "טל"
            MyFamilyFamRecordsMotherNameCheck = "זהבה"
            MyFamilyFamRecordsFamilyNameCheck = "דקלי"


        End If
        If CheckId = 23 Then
            MyFamilyFamRecordsCheck = True

            MyFamilyFamRecordsFatherNameCheck = "יואב"
            MyFamilyFamRecordsMotherNameCheck = "חגית"
            MyFamilyFamRecordsFamilyNameCheck = "הדסי"


        End If


        ' The id 23 record is the last; the check ends after it.
        If CheckId > 23 Then Exit Sub


        If MyFamilyFamRecordsCheck = False Then GoTo nextmCheck

        MyFamilyFamRecordsIdCheck = CheckId

        CheckMyFamilyFamRecords()
        ' CheckMyFamilyFamRecords sets "no" on a mismatch, which ends the loop there.
        If licenseStatus = "full" Then
            GoTo nextmCheck
        End If

    End Sub
    ''' <summary>
    ''' Scans tbl_fam for the row with MyFamilyFamRecordsIdCheck. If its family, father or mother
    ''' name differs, the status becomes "no" with code 13. When no row has that id, the status is
    ''' left as it was.
    ''' </summary>
    Private Sub CheckMyFamilyFamRecords()


        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_fam "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "family")
        MaxRows = ds.Tables("family").Rows.Count
        For iUser = 0 To MaxRows - 1


            If ds.Tables("family").Rows(iUser).Item(0) = MyFamilyFamRecordsIdCheck Then
                ' Column 1 holds the family name, column 2 the father and column 3 the mother.
                If ds.Tables("family").Rows(iUser).Item(1) = MyFamilyFamRecordsFamilyNameCheck And ds.Tables("family").Rows(iUser).Item(2) = MyFamilyFamRecordsFatherNameCheck And ds.Tables("family").Rows(iUser).Item(3) = MyFamilyFamRecordsMotherNameCheck Then

                Else
                    licenseStatus = "no"
                    ErrorCodeNum = 13

                End If
            End If


        Next iUser

        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Matches the stored key in column 3 of the LicenseEdit8 row against this machine. The first
    ''' two characters are dropped, the rest is decrypted with HdCrypkey and its first character
    ''' dropped. The fixed family key gives a full "MyFamily" license. Otherwise the key must equal
    ''' the C: serial, giving "full" or "fullView", or the status becomes "no" with code 8.
    ''' </summary>
    Private Sub GetLicneseFull()

        ' A "Hack" state set earlier fails at once, without reading the database.
        If keyDone = "Hack" Then
            licenseStatus = "no"
            ErrorCodeNum = 8
            Exit Sub
        End If

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_sys where sysname  = 'LicenseEdit8' "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        If con.State = ConnectionState.Open Then con.Close()

        Dim tHd As String
        Dim dateD1 As Long
        Dim dateD2 As Long
        Dim dateM1 As Long
        Dim dateM2 As Long
        Dim dateY1 As Long
        Dim dateY2 As Long
        Dim dateY3 As Long
        Dim dateY4 As Long
        Dim CustomId As Integer

        ' Rows(0) needs the LicenseEdit8 row, which Loader creates beforehand when it is missing.
        ' Column 11 holds the licensee name shown in the messages.
        tHd = ds.Tables("sys").Rows(0).Item(3).ToString
        UserLicense = ds.Tables("sys").Rows(0).Item(11).ToString

        If con.State = ConnectionState.Open Then con.Close()

        ' "0" stands for no licensee name.
        If UserLicense = "0" Then
            UserLicense = ""
        End If

        If tHd = "0" Then
            Keys = "000000000"
        Else
            Dim aLen As Integer
            aLen = Len(tHd)
            ' Mid with the full length as count simply returns the text from character 3 onward.
            tHd = Mid(tHd, 3, aLen)
            Keys = Crypto.Decrypt(tHd, HdCrypkey)
            Dim aLen1 As Integer
            aLen1 = Len(Keys)
            Keys = Mid(Keys, 2, aLen1)
            If Keys = "407218326" Then
                licenseStatus = "full"

                FullLicenseDaysLeft = 10000
                UserLicense = "MyFamily"
                GoTo EndGetLicnese
            End If

        End If

        ' The serial is taken without any minus sign, so the key must be stored the same way.
        getHDserial()

        dateD1 = Val(Mid(HDSerial, 2, 1))
        dateD2 = Val(Mid(HDSerial, 3, 1))
        dateM1 = Val(Mid(HDSerial, 4, 1))
        dateM2 = Val(Mid(HDSerial, 5, 1))
        dateY1 = Val(Mid(HDSerial, 6, 1))
        dateY2 = Val(Mid(HDSerial, 7, 1))
        dateY3 = Val(Mid(HDSerial, 8, 1))
        dateY4 = Val(Mid(HDSerial, 9, 1))
        CustomId = Val(Mid(HDSerial, 10, 1))

        blackList()

        ' A "000000000" key from an empty column never equals a real serial, so an unset license
        ' fails here.
        If Keys <> HDSerial Then
            licenseStatus = "no"
            ErrorCodeNum = 8

            Exit Sub
        Else

            If lblAppStr = "FamilyBookPro" Then
                licenseStatus = "full"
            End If

            If lblAppStr = "FamilyBookView" Then
                licenseStatus = "fullView"
            End If


            If HDSerial = 0 Then
                Exit Sub
            End If
        End If
EndGetLicnese:
    End Sub

    ''' <summary>
    ''' Early family-license check against column 2 of the LicenseEdit8 row, which is decrypted
    ''' without dropping characters first. A match sets "full", "MyFamily", 10000 days and keyDone
    ''' "Family", and Loader then skips the rest of the chain. "0" leaves the status untouched; any
    ''' other value sets "no" with code 8, which the later license steps replace when they assign a
    ''' status.
    ''' </summary>
    Private Sub GetFamilyLicneseFull()

        If keyDone = "Hack" Then
            licenseStatus = "no"
            ErrorCodeNum = 8
            Exit Sub
        End If

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_sys where sysname  = 'LicenseEdit8' "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")

        Dim Asize As Integer

        Dim tHd As String = ds.Tables("sys").Rows(0).Item(2).ToString
        UserLicense = ds.Tables("sys").Rows(0).Item(11).ToString

        If UserLicense = "0" Then
            UserLicense = ""
        End If

        ' The empty-key value skips decryption entirely.
        If tHd = "0" Then
            Keys = "000000000"
            GoTo EndGetLicnese
        End If

        Keys = Crypto.Decrypt(tHd, HdCrypkey)
        Asize = Len(Keys)
        Keys = Mid(Keys, 2, Asize)


        If Keys = "407218326" Then
            licenseStatus = "full"

            FullLicenseDaysLeft = 10000
            UserLicense = "MyFamily"
            keyDone = "Family"
            Exit Sub
        End If


        licenseStatus = "no"
        ErrorCodeNum = 8

EndGetLicnese:
    End Sub

    ''' <summary>
    ''' Works out FullLicenseDaysLeft from the LicenseView8 row. The period length comes from four
    ''' agreeing digits of column 2. A start date is built from digits of column 11, and the stored
    ''' date in column 12 must match a date hidden in column 3. The result is the period minus the
    ''' days used. The early exits leave FullLicenseDaysLeft unchanged, or at 0 after a failed
    ''' check, which licenseMessage shows as view-only.
    ''' </summary>
    Private Sub GetLicnesePeriod()
        Dim tHdView As String
        Dim UserLicenseKey As String

        Dim NCView As String
        Dim f1 As Integer
        Dim f2 As Integer
        Dim f3 As Integer
        Dim f4 As Integer
        Dim f5 As Integer
        Dim NewDateView As DateTime
        Dim d1 As Integer
        Dim d2 As Integer
        Dim m1 As Integer
        Dim m2 As Integer
        Dim y1 As Integer
        Dim y2 As Integer
        Dim y3 As Integer
        Dim y4 As Integer
        Dim getDayTodayView As Integer
        Dim getDayView As Integer

        Dim f1Group As Integer
        Dim f2Group As Integer
        Dim f3Group As Integer

        Dim D1View As Integer
        Dim D2View As Integer
        Dim M1View As Integer

        Dim d1Temp As Integer
        Dim d2Temp As Integer
        Dim m1Temp As Integer
        Dim m2Temp As Integer

        Dim TempDateView As DateTime

        UserLicenseKey = 0
        NCView = 0


        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_sys where sysname  = 'LicenseView8' "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        If con.State = ConnectionState.Open Then con.Close()
        NCView = ds.Tables("sys").Rows(0).Item(2).ToString
        UserLicenseKey = ds.Tables("sys").Rows(0).Item(11).ToString

        If con.State = ConnectionState.Open Then con.Close()

        ' "0" in the key column means no period license, and nothing is changed.
        If UserLicenseKey = "0" Then
            GoTo EndGetLicnese
        End If
        ' Each picked character must be a digit, or CType throws.
        f1 = CType(Mid(UserLicenseKey, 26, 1), Integer)
        f2 = CType(Mid(UserLicenseKey, 25, 1), Integer)
        f3 = CType(Mid(UserLicenseKey, 31, 1), Integer)
        f4 = CType(Mid(UserLicenseKey, 10, 1), Integer)
        f5 = CType(Mid(UserLicenseKey, 34, 1), Integer)
        f1Group = CType(Mid(UserLicenseKey, 33, 1), Integer)
        f2Group = CType(Mid(UserLicenseKey, 29, 1), Integer)
        f3Group = CType(Mid(UserLicenseKey, 9, 1), Integer)

        ' For example, if the picked digits are 1, 5, 0, 3, 2, 0, 1, 6, FBDate becomes
        ' "15/03/2016".
        FBDate = f1 & f2 & "/" & f3 & f4 & "/" & f5 & f1Group & f2Group & f3Group

        ' Four values must agree: the digit at 5, the digit at 6 less 3, half the digit at 43, and
        ' the digit at 56. For example, 2, 5, 4 and 2 give 2 each and select 730 days.
        d1 = Val(Mid(NCView, 5, 1))
        d2 = Val(CType(Mid(NCView, 6, 1), Double) - 3)
        m1 = Val(CType(Mid(NCView, 43, 1), Double) / 2)
        m2 = Val(Mid(NCView, 56, 1))

        If d1 = d2 AndAlso d1 = m1 AndAlso d1 = m2 Then

            If d1 = 1 Then licensePeriod = 365
            If d1 = 2 Then licensePeriod = 730
            If d1 = 4 Then licensePeriod = 1460
            If d1 = 0 Then licensePeriod = 18250

        Else

            ' Disagreeing digits fail with code 7 before any dates are read.
            licenseStatus = "no"
            ErrorCodeNum = 7
            Exit Sub

        End If

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_sys where sysname  = 'LicenseView8' "
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        MaxRows = ds.Tables("sys").Rows.Count
        If con.State = ConnectionState.Open Then con.Close()

        ' Every LicenseView8 row is checked in turn; NewDateView keeps the value from the last row
        ' processed.
        For iUserLicenseDate = 0 To MaxRows - 1

            NCView = ds.Tables("sys").Rows(iUserLicenseDate).Item(2).ToString
            UserLicenseKey = ds.Tables("sys").Rows(iUserLicenseDate).Item(11).ToString
            tHdView = ds.Tables("sys").Rows(iUserLicenseDate).Item(3).ToString
            ' Column 12 must parse as a date in the current culture, or the conversion throws.
            NewDateView = CType(ds.Tables("sys").Rows(iUserLicenseDate).Item(12).ToString, Date)

            ' The numeric comparison treats a "0" column as empty and leaves without a result.
            If tHdView = 0 Then
                GoTo EndGetLicnese
            End If

            d1Temp = CType(Mid(tHdView, 14, 1), Integer)
            d2Temp = CType(Mid(tHdView, 16, 1), Integer)
            m1Temp = CType(Mid(tHdView, 24, 1), Integer)
            m2Temp = CType(Mid(tHdView, 6, 1), Integer)

            y1 = CType(Mid(tHdView, 25, 1), Integer)
            y2 = CType(Mid(tHdView, 22, 1), Integer)
            y3 = CType(Mid(tHdView, 4, 1), Integer)
            y4 = CType(Mid(tHdView, 7, 1), Integer)

            TempDateView = d1Temp & d2Temp & "/" & m1Temp & m2Temp & "/" & y1 & y2 & y3 & y4

            ' The date in column 12 must equal the date assembled from column 3, or no days are
            ' left.
            If NewDateView <> TempDateView Then
                FullLicenseDaysLeft = 0
                GoTo EndGetLicnese
            End If


            ' When the stored date is in the future, the days used are counted from FBDate to
            ' today. This holds only if the remaining period after the stored date covers the gap
            ' back to today; otherwise no days are left.
            If Date.Today < NewDateView Then
                getDayView = DateDiff("d", FBDate, Date.Today)
                getDayTodayView = DateDiff("d", FBDate, NewDateView)
                If licensePeriod - getDayTodayView >= (getDayTodayView - getDayView) Then
                    FullLicenseDaysLeft = DateDiff("d", FBDate, Date.Today)
                Else
                    FullLicenseDaysLeft = 0
                    GoTo EndGetLicnese
                End If

            End If

            ' Once the stored date has passed, today is used in its place, so the final step
            ' counts days from FBDate to today.
            If Date.Today > NewDateView Then


                d1Temp = CType(Mid(DateD, 1, 1), Integer)
                d2Temp = CType(Mid(DateD, 2, 1), Integer)
                m1Temp = CType(Mid(DateM, 1, 1), Integer)
                m2Temp = CType(Mid(DateM, 2, 1), Integer)

                y1 = CType(Mid(DateY, 1, 1), Integer)
                y2 = CType(Mid(DateY, 2, 1), Integer)
                y3 = CType(Mid(DateY, 3, 1), Integer)
                y4 = CType(Mid(DateY, 4, 1), Integer)

                D1View = d1Temp
                D2View = d2Temp
                M1View = m2Temp

                NewDateView = Date.Today

            End If

        Next iUserLicenseDate


        If con.State = ConnectionState.Open Then con.Close()

        ' When the stored date is today, the days used are the days from FBDate to today.
        If Date.Today = NewDateView Then
            FullLicenseDaysLeft = DateDiff("d", FBDate, Date.Today)

        End If

        ' For example, a 365-day period with FBDate 100 days ago leaves 265 days.
        FullLicenseDaysLeft = licensePeriod - FullLicenseDaysLeft
EndGetLicnese:
    End Sub

    ''' <summary>
    ''' Final license check for the non-family path. The key must match the first nine characters of
    ''' the serial, or the status is "no" with code 11. When column 4 does not hold the marker
    ''' digits "335", the start date from columns 3 and 6 and the end date from the LicenseView8 row
    ''' decide trial bands and error codes 1 to 5. With the marker, a code in the LicenseView8 row
    ''' selects "fullView" or "yeView".
    ''' </summary>
    Private Sub checkLicense()
        Dim tDateS As DateTime
        Dim tDateE As DateTime

        Dim tHd As String
        Dim tCode As String
        Dim tCode1 As Integer
        Dim tHdView As String

        Dim D1 As Integer
        Dim D2 As Integer
        Dim m1 As Integer
        Dim m2 As Integer
        Dim y1 As Integer
        Dim y2 As Integer
        Dim y3 As Integer
        Dim y4 As Integer

        Dim d1Num As Integer
        Dim d2Num As Integer
        Dim hdClean As String
        Dim FileD1 As Integer
        Dim FileD2 As Integer
        Dim FileM1 As Integer
        Dim FileM2 As Integer
        Dim FileY1 As Integer
        Dim f1 As Integer
        Dim f2 As Integer
        Dim f3 As Integer
        Dim f4 As Integer
        Dim f5 As Integer
        Dim LicenseNumberD As Integer

        Dim tH1 As String
        Dim tH2 As String
        Dim tH3 As String
        Dim tH4 As String

        Dim Y1View As Integer
        Dim Y2View As Integer
        Dim Y3View As Integer
        Dim Y4View As Integer

        tHdView = "0"
        tH1 = ""
        tH2 = ""
        hdClean = ""
        tH3 = ""
        tH4 = ""

        ' The digits of today's date feed the column-7 check below.
        D1 = Val(Mid(DateD, 1, 1))
        D2 = Val(Mid(DateD, 2, 1))
        m1 = Val(Mid(DateM, 1, 1))
        m2 = Val(Mid(DateM, 2, 1))
        y1 = Val(Mid(DateY, 1, 1))
        y2 = Val(Mid(DateY, 2, 1))
        y3 = Val(Mid(DateY, 3, 1))
        y4 = Val(Mid(DateY, 4, 1))

        ' With a real key the stored value is decrypted again, this time without dropping the
        ' leading character, before the comparison with the serial.
        If Keys <> "000000000" Then


            If con.State = ConnectionState.Closed Then
                con.Open()
            End If

            ds.Clear()
            sql = "SELECT * FROM tbl_sys where sysname  = 'LicenseEdit8' "
            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "sys")
            tHd = ds.Tables("sys").Rows(0).Item(3).ToString
            If con.State = ConnectionState.Open Then con.Close()
            Dim aLen As Integer
            aLen = Len(tHd)
            tHd = Mid(tHd, 3, aLen)
            Keys = Crypto.Decrypt(tHd, HdCrypkey)
        End If

        ' Only nine characters are compared, so a longer serial still matches on its first nine.
        If Mid(Keys, 1, 9) <> Mid(HDSerial, 1, 9) Then
            licenseStatus = "no"
            ErrorCodeNum = 11
            Exit Sub
        End If


        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        ds.Clear()
        sql = "SELECT * FROM tbl_sys"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "sys")
        MaxRows = ds.Tables("sys").Rows.Count
        ' Column 3 of the LicenseEdit8 row also feeds the date digits, column 6 the start-date
        ' pairs, column 10 and column 7 two numeric checks, and column 5 of the LicenseView8 row
        ' the end date.
        For iUser = 0 To MaxRows - 1


            If ds.Tables("sys").Rows(iUser).Item(1).ToString = "LicenseEdit8" Then
                tH1 = ds.Tables("sys").Rows(iUser).Item(3).ToString
                tH2 = ds.Tables("sys").Rows(iUser).Item(4).ToString
                tH3 = ds.Tables("sys").Rows(iUser).Item(6).ToString
                tH4 = ds.Tables("sys").Rows(iUser).Item(10).ToString
                hdClean = ds.Tables("sys").Rows(iUser).Item(7).ToString
                tCode = ds.Tables("sys").Rows(iUser).Item(3).ToString
            End If

            If ds.Tables("sys").Rows(iUser).Item(1).ToString = "LicenseView8" Then

                tHdView = ds.Tables("sys").Rows(iUser).Item(5).ToString

            End If

        Next iUser

        If con.State = ConnectionState.Open Then con.Close()

        ' A "0" in column 3 means no edit license at all, which gives "noView".
        If tH1 = "0" Then
            licenseStatus = "noView"
            Exit Sub
        End If


        ' Three single digits of column 4 are joined as text and compared with the marker "335".
        If Val(Mid(tH2, 5, 1)) & Val(Mid(tH2, 7, 1)) & Val(Mid(tH2, 1, 1)) <> "335" Then

            ' Pairs of characters from column 3 are read as integers, so leading zeros are lost;
            ' for example, "05" becomes 5.
            FileD1 = CType(Mid(tH1, 13, 1) & Mid(tH1, 12, 1), Integer)
            FileD2 = CType(Mid(tH1, 8, 1) & Mid(tH1, 20, 1), Integer)
            FileM1 = CType(Mid(tH1, 5, 1) & Mid(tH1, 7, 1), Integer)
            FileM2 = CType(Mid(tH1, 2, 1) & Mid(tH1, 30, 1) & Mid(tH1, 5, 1) & Mid(tH1, 7, 1), Integer)


            f2 = CType(Mid(tH3, 1, 2), Integer)
            f3 = CType(Mid(tH3, 3, 2), Integer)
            f4 = CType(Mid(tH3, 5, 2), Integer)
            f5 = CType(Mid(tH3, 7, 2), Integer)

            FileY1 = CType(Mid(tH3, 5, 4), Integer)
            ' The joined numbers must equal f2, f3 and f4 joined, or f2, f3 and f5 joined.
            ' Otherwise the status is "no" with code 1.
            If FileD1 & FileD2 & FileM1 <> f2 & f3 & f4 And FileD1 & FileD2 & FileM1 <> f2 & f3 & f5 Then
                licenseStatus = "no"
                ErrorCodeNum = 1
                Exit Sub
            Else
                ' These two checks lower the status to "yeView" but do not stop the method, so the
                ' date checks below can still replace it.
                If tH4 <> (f1 + d1Num + d2Num + 251) * 3 Then
                    licenseStatus = "yeView"
                End If
                ' Column 7 is checked against a value built from today's digits. For 05/03/2016
                ' the value is ((0+3)*(0+5)+6+33)*5, which is 270.
                If hdClean <> ((m1 + m2) * (D1 + D2) + y4 + 33) * 5 Then
                    licenseStatus = "yeView"
                End If

                ' DateSerial takes the year, then the month f2 and the day f3.
                tDateS = DateSerial(FileY1, f2, f3)
                ' Without an end-date value the method returns with whatever status the checks
                ' above left.
                If tHdView = "0" Then
                    Exit Sub
                Else
                    FileD1 = CType(Mid(tHdView, 19, 1), Integer)
                    FileD2 = CType(Mid(tHdView, 6, 1), Integer)
                    FileM1 = CType(Mid(tHdView, 9, 1), Integer)
                    FileM2 = CType(Mid(tHdView, 7, 1), Integer)

                    Y1View = CType(Mid(tHdView, 15, 1), Integer)
                    Y2View = CType(Mid(tHdView, 20, 1), Integer)
                    Y3View = CType(Mid(tHdView, 1, 1), Integer)
                    Y4View = CType(Mid(tHdView, 18, 1), Integer)

                    ' The end date comes from single digits of the LicenseView8 column, used as
                    ' year, month and day.
                    tDateE = DateSerial(CType(Y1View & Y2View & Y3View & Y4View, Integer), CType(FileM1 & FileM2, Integer), CType(FileD1 & FileD2, Integer))


                    ' Fixed characters and repeated digits in that column must all be in place, or
                    ' the status is "no" with code 4.
                    If Mid(tHdView, 15, 1) = Mid(tHdView, 16, 1) And Mid(tHdView, 15, 1) = Mid(tHdView, 17, 1) And Mid(tHdView, 7, 1) = Mid(tHdView, 8, 1) And Mid(tHdView, 2, 4) = "0212" And Mid(tHdView, 10, 5) = "02554" Then
                    Else
                        licenseStatus = "no"
                        ErrorCodeNum = 4
                        Exit Sub
                    End If
                    ' An end date before the start date fails with code 5, and a date still in the
                    ' future fails with code 2.
                    If tDateE < tDateS Then
                        licenseStatus = "no"
                        ErrorCodeNum = 5
                        Exit Sub
                    End If
                    If CType(Date.Today, Date) < CType(tDateE, Date) Then
                        licenseStatus = "no"
                        ErrorCodeNum = 2
                        Exit Sub
                    Else
                        ' Days since the start date set the band: over 91 gives "noEditView" and
                        ' over 31 gives "noEdit". Exactly 30 or 31 days gives DayTime 0 or -1 and
                        ' "no" with code 3; fewer days give the trial status, and DayTimeCache
                        ' keeps the remaining days.
                        LicenseNumberD = Format(DateDiff("d", tDateS, Date.Today), "#,#0")
                        DayTime = 30 - (LicenseNumberD)
                        If LicenseNumberD > 91 Then
                            licenseStatus = "noEditView"
                            Exit Sub

                        ElseIf LicenseNumberD > 31 Then
                            licenseStatus = "noEdit"
                            Exit Sub

                        End If

                        If DayTime <= 0 Then
                            licenseStatus = "no"
                            ErrorCodeNum = 3
                            Exit Sub

                        Else
                            If lblAppStr = "FamilyBookPro" Then
                                licenseStatus = "yeEdit"
                            End If

                            If lblAppStr = "FamilyBookView" Then
                                licenseStatus = "yeView"
                            End If

                            DayTimeCache = DayTime
                            Exit Sub

                        End If
                    End If

                End If

            End If
        Else
            ' Marker branch: column 8 of the LicenseView8 row is read as an integer, and the rest
            ' of the decision uses it.
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If

            ds.Clear()
            sql = "SELECT * FROM tbl_sys where sysname  = 'LicenseView8' "
            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "sys")
            If con.State = ConnectionState.Open Then con.Close()
            tCode1 = CType(ds.Tables("sys").Rows(0).Item(8).ToString, Integer)
            tH1 = ds.Tables("sys").Rows(0).Item(3).ToString
            tH2 = ds.Tables("sys").Rows(0).Item(4).ToString
            tH3 = ds.Tables("sys").Rows(0).Item(6).ToString

            ' A nonzero code is rearranged from selected characters and compared against three
            ' fixed strings. A match gives "fullView", any other nonzero code gives "yeView", and
            ' zero falls through to "noView".
            If tCode1 <> "0" Then

                tCode1 = Mid(tCode1, 10, 1) & Mid(tCode1, 3, 2) & Mid(tCode1, 11, 1) & Mid(tCode1, 16, 2) & Mid(tCode1, 12, 1)

                If tCode1 = "387t446" Or tCode1 = "387u446" Or tCode1 = "387f446" Then

                    licenseStatus = "fullView"
                    Exit Sub

                End If
                licenseStatus = "yeView"
                Exit Sub

            End If
        End If
        ' Reached only in the marker branch with a zero code.
        licenseStatus = "noView"

    End Sub

    ''' <summary>
    ''' Sets the Hebrew and English license labels from licenseStatus, FullLicenseDaysLeft, DayTime
    ''' and UserLicense. A "no" status always gives the support message; a full family license gets
    ''' its own text before any other case.
    ''' </summary>
    Private Sub licenseMessage()

        ' Every "no" status shows the same text whatever ErrorCodeNum holds.
        If licenseStatus = "no" Then
            lblLicenseStrHeb = "יש בעיה עם הרישיון, נא צור קשר עם התמיכה"
            lblLicenseStrEng = "There Is a Problem With the License, Please Contact Our Support"

        Else
            If UserLicense = "MyFamily" And licenseStatus = "full" Then
                lblLicenseStrHeb = "רישיון מלא ניתן לבני המשפחה"
                lblLicenseStrEng = "רישיון מלא ניתן לבני המשפחה"

            Else

                ' "noView" and "noEditView" report the end of viewing, and "noEdit" reports the
                ' end of editing.
                If licenseStatus = "noView" Or licenseStatus = "noEdit" Or licenseStatus = "noEditView" Then

                    If licenseStatus = "noView" Or licenseStatus = "noEditView" Then
                        lblLicenseStrHeb = "תקופת הניסיון לצפייה מלאה הסתיימה"
                        lblLicenseStrEng = "The Period for Full View has Ended"

                    End If
                    If licenseStatus = "noEdit" Then
                        lblLicenseStrHeb = "תקופת הניסיון לעריכה הסתיימה"
                        lblLicenseStrEng = "The Period for Editing has Ended"

                    End If
                End If

                If licenseStatus = "yeView" Or licenseStatus = "yeEdit" Then

                    If licenseStatus = "yeView" Then
                        lblLicenseStrHeb = "טרם נרכש רישיון לצפייה מלאה!!!   נותרו לך " & CType((DayTime), String) & " ימים"

                        lblLicenseStrEng = "You Have no Full License View Yet!!!   Time Left " & CType((DayTime), String) & " Days"

                    End If
                    If licenseStatus = "yeEdit" Then
                        lblLicenseStrHeb = "טרם רכשת רישיון לעריכה!!!   נותרו לך " & CType((DayTime), String) & " ימים"

                        lblLicenseStrEng = "You Have no Editing License Yet!!!   Time Left " & CType((DayTime), String) & " Days"

                    End If
                End If
                If licenseStatus = "fullView" Then

                    lblLicenseStrHeb = "רישיון צפייה מלא"
                    lblLicenseUserStrHeb = "התוכנה נרכשה ע'י " & UserLicense

                    lblLicenseStrEng = "You have a Full View License"
                    lblLicenseUserStrEng = "The Application Purchase By " & UserLicense

                End If

                If licenseStatus = "full" Then
                    ' Under one day the second assignment replaces the first, so the shown text is
                    ' the view-only one.
                    If FullLicenseDaysLeft < 1 Then

                        lblLicenseStrHeb = UserLicense & "תקופת הרישיון הסתיימה"
                        lblLicenseStrHeb = UserLicense & "יש לך רישיון לצפייה בלבד"
                        lblLicenseStrEng = UserLicense & "Full License is End"
                        lblLicenseStrEng = UserLicense & "You Have License to View Only"

                    End If
                    ' From 1 to 1460 days the count is shown. 1461 and 1462 fall in no band and
                    ' keep earlier text, and above 1462 the text thanks the licensee, which covers
                    ' the family value 10000.
                    If FullLicenseDaysLeft >= 1 And FullLicenseDaysLeft <= 1460 Then
                        lblLicenseStrHeb = UserLicense & "יש לך רישיון ל " & CType(FullLicenseDaysLeft, String) & " ימים "

                        lblLicenseStrEng = UserLicense & "You Have License for " & CType(FullLicenseDaysLeft, String) & " Days "
                    End If
                    If FullLicenseDaysLeft > 1462 Then

                        lblLicenseUserStrHeb = "רישיון מלא ניתן ל " & UserLicense
                        lblLicenseStrHeb = UserLicense & "תודה על רכישת התוכנה"

                        lblLicenseUserStrEng = "Full License is Given to " & UserLicense
                        lblLicenseStrEng = UserLicense & "Thanks You For Buying the Application"

                    End If

                End If

            End If

        End If
    End Sub


    ''' <summary>
    ''' Returns the volume serial of the given root path as a signed Integer, so serials above
    ''' Int32.MaxValue come back negative. The result value from the call is not examined.
    ''' </summary>
    Public Function GetSerialNumber(ByRef strDrive As String) As Integer
        ' Where kernel32 can't be called the call fails too, and 0 is returned.
        On Error Resume Next
        Dim intSerial As Integer
        Dim intResult As Integer
        Dim intMaxLen As Integer
        Dim intVolFlags As Integer
        Dim strVolName As String
        Dim strFSName As String

        ' Both name buffers are 255 NUL characters, and that length is passed so the API knows how
        ' much it may write.
        strVolName = New String(Chr(0), 255)
        strFSName = New String(Chr(0), 255)

        intResult = GetVolumeInformation(strDrive, _
            strVolName, _
            CType(Len(strVolName), Short), _
            intSerial, _
            intMaxLen, _
            intVolFlags, _
            strFSName, _
            Len(strFSName))

        ' The serial stays 0 when the call fails, because error handling resumes past it.
        Return (intSerial)

    End Function
    ''' <summary>
    ''' Stores the serial as text with any minus sign removed; for example, -123456789 becomes
    ''' "123456789". Plain conversion adds no leading space, unlike Str in key().
    ''' </summary>
    Private Sub getHDserial()

        HDSerial = GetSerialNumber("C:\")
        If Mid(HDSerial, 1, 1) = "-" Then
            HDSerial = Mid(HDSerial, 2, Len(HDSerial) - 1)
        End If

    End Sub

    ''' <summary>
    ''' Returns the MAC address of the first IP-enabled network adapter with its colons removed, or
    ''' an empty string when none is found. For example, "00:1A:2B:3C:4D:5E" becomes "001A2B3C4D5E".
    ''' </summary>
    Friend Function GetMACAddress() As String

        Dim MAC As String
        Dim objMC As New ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim objMOC As ManagementObjectCollection = objMC.GetInstances
        MAC = String.Empty

        For Each objMO As ManagementObject In objMOC
            ' Once a MAC is found, the remaining adapters are only looped over, not read.
            If MAC.Equals(String.Empty) Then
                If CBool(objMO("IPEnabled")) Then MAC = objMO("MacAddress").ToString
                objMO.Dispose()
            End If
            MAC = MAC.Replace(":", String.Empty)
        Next

        Return MAC

    End Function

    Private Sub blackList()


    End Sub

    ''' <summary>
    ''' Sets the loading and wait labels for aLangTemp. Hebrew also sets right-to-left layout and
    ''' left-middle alignment; English changes only the texts.
    ''' </summary>
    Private Sub SetFormLang()

        If aLangTemp = "Heb" Then
            Me.RightToLeft = Windows.Forms.RightToLeft.Yes
            lblLoading.Text = "מטעין ..."
            LblWait.Text = "אנא המתן ..."
            LblWait.TextAlign = ContentAlignment.MiddleLeft
        End If
        If aLangTemp = "Eng" Then
            lblLoading.Text = "Loading ..."
            LblWait.Text = "Please wait ..."
        End If

    End Sub
    ''' <summary>
    ''' Tick counter for Timer3.
    ''' </summary>
    Dim sniaT As Integer
    ''' <summary>
    ''' Sets NoHeb to False as soon as an installed input language has the culture name "Hebrew
    ''' (Israel)", and to True when none does.
    ''' </summary>
    Private Sub getAllLang()
        For Each lang As InputLanguage In InputLanguage.InstalledInputLanguages
            If lang.Culture.EnglishName = "Hebrew (Israel)" Then
                NoHeb = False
                Exit Sub
            End If
        Next
        NoHeb = True
    End Sub

    ''' <summary>
    ''' Chooses aLangTemp and the Hebrew and English input languages. Without a Hebrew input
    ''' language it is English at once. Otherwise every installed language is tested, and later
    ''' matches override earlier ones.
    ''' </summary>
    Private Sub LoadInputLanguage()
        Dim countL As Integer

        getAllLang()
        If NoHeb = True Then
            aLangTemp = "Eng"
            Exit Sub
        End If

        countL = InputLanguage.InstalledInputLanguages.Count

        For xL = 0 To countL - 1

            ' The culture test does not depend on the loop item, so under he-IL every pass sets
            ' Hebrew. With [Hebrew, English] installed and culture he-IL, pass 2 first sets
            ' Hebrew, then its English layout resets the choice to English.
            If InputLanguage.InstalledInputLanguages.Item(xL).LayoutName.Contains("Hebrew") Or CultureInfo.CurrentCulture.Name = "he-IL" Then
                HebrewInput = InputLanguage.InstalledInputLanguages.Item(xL)
                aLangTemp = "Heb"
                InputLanguage.CurrentInputLanguage = HebrewInput
            End If

            If InputLanguage.InstalledInputLanguages.Item(xL).LayoutName.Contains("English") Or CultureInfo.CurrentCulture.Name = "en-US" Then
                EnglishInput = InputLanguage.InstalledInputLanguages.Item(xL)
                aLangTemp = "Eng"
                InputLanguage.CurrentInputLanguage = EnglishInput
            End If

        Next xL

    End Sub

    ''' <summary>
    ''' Tick 1 repeats the folder check, which enables Timer2 again; Loader's flag keeps it from
    ''' rerunning. From tick 4, once aLang is set, the main forms open and the timer stops, so they
    ''' open only once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        snia = snia + 1
        If snia = 1 Then


            CheckIfMiss()

        End If

        ' Without a language the timer keeps counting and does nothing further.
        If snia >= 4 And aLang <> "" Then

            frmTop.Show()
            frmMp3.Show()

            Timer1.Enabled = False
            Exit Sub

        End If

    End Sub

    Private Sub LblWait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblWait.Click

    End Sub

    Private Sub lblFamilyBookPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFamilyBookPro.Click

    End Sub

    Private Sub lblLoading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLoading.Click

    End Sub


    ''' <summary>
    ''' Repeats the folder check, which either reopens the search dialog or enables Timer2.
    ''' </summary>
    Private Sub BtnSolve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        CheckIfMiss()

    End Sub

    ''' <summary>
    ''' End stops the whole process at once, without closing forms.
    ''' </summary>
    Private Sub BtnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        End

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnSearchAuto_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub BtnSearchManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub opnfiles_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles opnfiles.FileOk

    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolderBrowserDialog1.HelpRequest

    End Sub


    Private Sub BtnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblFilesMiss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub LblSearchIn_Click(sender As System.Object, e As System.EventArgs)

    End Sub


    Private Sub BtnLangEng_Click(sender As System.Object, e As System.EventArgs)


    End Sub


    Private Sub BtnLangHeb_Click(sender As System.Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Saves the application info through UpdateApplicationInfo, then opens the main forms.
    ''' </summary>
    Private Sub SetLang()
        Call UpdateApplicationInfo()

        frmTop.Show()
        frmMp3.Show()

    End Sub


    Private Sub PnlLang_PaddingChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub PnlLang_Paint(sender As Object, e As PaintEventArgs)

    End Sub


    Private Sub PnlMiss_Paint(sender As Object, e As PaintEventArgs)


    End Sub

    ''' <summary>
    ''' This and the matching handlers below show a hand cursor over a button and the arrow when the
    ''' pointer leaves.
    ''' </summary>
    Private Sub BtnLangEng_MouseLeave(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub BtnLangEng_MouseMove(sender As Object, e As MouseEventArgs)
        Me.Cursor = Cursors.Hand

    End Sub


    Private Sub BtnLangHeb_MouseLeave(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub BtnLangHeb_MouseMove(sender As Object, e As MouseEventArgs)
        Me.Cursor = Cursors.Hand

    End Sub


    Private Sub Button1_MouseLeave(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub Button1_MouseMove(sender As Object, e As MouseEventArgs)
        Me.Cursor = Cursors.Hand

    End Sub

    Private Sub BtnSearchManual_MouseLeave(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub BtnSearchManual_MouseMove(sender As Object, e As MouseEventArgs)
        Me.Cursor = Cursors.Hand

    End Sub

    Private Sub BtnSearchAuto_MouseLeave(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub BtnSearchAuto_MouseMove(sender As Object, e As MouseEventArgs)
        Me.Cursor = Cursors.Hand

    End Sub
    Private Sub LblWhatToDo_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub frmFirst_Move(sender As Object, e As EventArgs) Handles Me.Move

    End Sub

    Private Sub frmFirst_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

    End Sub


    Private Sub ComboBox1_SelectionChangeCommitted(sender As Object, e As EventArgs)
    End Sub

    Private Sub ChkHebDates_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub TlpLang_Paint(sender As Object, e As PaintEventArgs)


    End Sub


    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub

    ''' <summary>
    ''' Loader is called on the second tick and every tick after; only its first call does any work.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        sni = sni + 1
        If sni >= 2 Then

            Call Loader()
        End If


    End Sub

    ''' <summary>
    ''' Each tick adds a dot to the wait label, so its text keeps growing while the timer runs.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        sniaT = sniaT + 1
        LblWait.Text = LblWait.Text & "."

    End Sub
End Class
