''' <summary>
''' Holds the program's application-wide state as public module fields, so every form and routine
''' reads and writes the same database objects, folder paths, language settings, per-person caches
''' and fixed-size arrays. A value one caller sets stays until another caller overwrites it. Two
''' path helpers and a Gregorian-to-Hebrew date converter sit alongside the fields. DateGtoHFunction
''' works in place: the caller puts a numeric date in DateTextGandH and sets DateStrFormatM, then
''' reads back DateTextGandH as a Hebrew date in letters, OnlyMonthHebDate as the month name, and
''' DateMistake on failure. The converter hands the day and the year less 5000 to GematriaRev, which
''' builds the letter form of a number from unit, ten and hundred tables.
''' </summary>
Module varaiables

    Public WhatMiss As String 'Which field not in the form was missing

    ''' <summary>
    ''' Only the provider part of an OLE DB connection string for the Jet 4.0 engine; the trailing
    ''' semicolon lets another key=value pair be appended straight after it.
    ''' </summary>
    Public DbProvider As String = "Provider=Microsoft.Jet.OLEDB.4.0;"
    Public DbSource As String 'path Data base
    ''' <summary>
    ''' These three commands are created when the module is first touched and are single shared
    ''' instances, so their text and parameters are whatever the last caller set before executing.
    ''' </summary>
    Public cmdInsert As New OleDb.OleDbCommand
    Public cmdUpdate As New OleDb.OleDbCommand
    Public cmdDelete As New OleDb.OleDbCommand

    ''' <summary>
    ''' One connection, one DataSet and one adapter serve the whole program, so tables filled into
    ''' ds by one form stay visible to every other form until they are cleared or replaced.
    ''' </summary>
    Public con As New OleDb.OleDbConnection 'Data base conection
    Public ds As New DataSet 'memory database
    Public da As New OleDb.OleDbDataAdapter

    Public IniPathNew As String 'path ini file

    Public sql As String 'sql command for query
    Public incDec As Integer
    Public MaxRows As Integer 'max amount of row to return
    Public Const MaxFamilyButtonLocation As Integer = 24 'highest family card button slot (children 1-20, parents and linked 21-24)
    Public sqlStr As String
    Public LoadOrRefresh As String
    Public aLangTemp As String

    Public verStr As String
    Public verDate As String
    Public verNum As Integer
    Public GolbalStrMessage As String
    Public GolbalStrMessageSet As Boolean
    '-----------------------------------------------------------app support variaables
    'Data base read file save information
    Public iFilePic As Integer = 0 'File pic shuttle number
    Public iSizePic As Long = 0
    Public iFileVid As Integer = 0 'File Vid shuttle number
    Public iSizeVid As Long = 0
    Public iFileMp3 As Integer = 0 'File mp3 shuttle number
    Public iSizeMp3 As Long = 0

    Public FBFileLocation As String 'File Location
    Public FBPicFolderLocation As String
    Public FBPicDefFolderLocation As String
    Public FBVidFolderLocation As String
    Public FBMp3FolderLocation As String
    Public FBDataMapFolderLocation As String
    Public FBDataSeqFolderLocation As String
    Public FBDataFolderLocation As String
    Public FBMyFamilyFilesLocation As String 'File and setting
    Public FBIconPath As String
    Public FBPicExploreLocation As String

    Public lblDateSyntaxOk As Boolean = False
    Public AppPath As String
    Public PicExplorePath As String
    Public DBWrite As Boolean

    Public AppPathExist As Boolean
    Public PasswordIsSet As Boolean

    Public adminPassword As String
    Public lblWelcomeStr As String
    Public lblWelcome2Str As String
    Public lblWelcomeStrEng As String
    Public lblWelcome2StrEng As String
    Public lblDeployUserStr As String
    Public lblDeployUser2Str As String
    Public lblDeployUserCreditStr As String
    Public lblDeployUserCredit2Str As String
    Public picStart As String

    Public userPassword As String
    Public userPasswordMust As Integer

    Public lblWelcomeStrDeploy As String
    Public lblWelcome2StrDeploy As String
    Public lblDeployUserStrDeploy As String
    Public lblDeployUser2StrDeploy As String
    Public lblDeployUserCreditStrDeploy As String
    Public lblDeployUserCredit2StrDeploy As String
    Public picStartDeploy As String


    Public MP3Start As String

    Public computerInfoIsSet As Boolean

    Public HebDateNumFixSet As Boolean
    Private HebDateNumOfDays As Integer
    Public HebDateNumFixSet2 As Boolean
    Public NoHeb As Boolean

    Public ErrorCodeNum As Integer
    Public msgStr As String

    Public ShowLoaderString As String
    Public lblAppStr As String
    'login
    Public lblLicenseStrHeb As String
    Public lblLicenseStrEng As String
    Public lblLicenseUserStrHeb As String
    Public lblLicenseUserStrEng As String

    Public UserLicense As String 'is the user has a key or Regular
    Public licenseStatus As String 'is the user has a key or Regular

    'form focus
    Public FormFocus As String
    Public FormFocusList As String
    Public FormFocus20PicsShow As String
    Public FormFocusUserInfShow As String
    Public FormFocusAddPics As String
    Public FormFocusLoader As String
    Public FormFocusFamily As String

    'Personal cashe
    Public pp_StrUserId As Integer
    Public pp_StrUserMin As Integer
    Public pp_strUserName As String
    Public pp_StrFamName As String
    Public pp_StrFamId As Integer
    Public pp_StrFamilyName As String
    Public pp_strAbaName As String
    Public pp_strImbaName As String
    Public pp_StrFullFamilyName As String
    Public pp_StrCFamNum As Integer
    Public setPPs As String
    Public picFileError As Integer

    'FamilyPicutes
    Public PsloadFamPics(1000) As String
    'FamilyMembers
    Public PsloadUserPics(2000, 24) As String
    'Tree brow pictures
    Public TreeBrosLocation(24) As Integer
    ''' <summary>
    ''' A bound of 24 gives 25 elements, 0 to 24, so a button slot from 1 to MaxFamilyButtonLocation
    ''' can be used as the index directly.
    ''' </summary>
    Public TreeChildLocation(24) As Integer
    'Picture check name after loading
    Public UserPicNameCopy(10000) As String
    ''' <summary>
    ''' PicStr and UserPicNameCopy reach index 10000, while PicSize and Picdef stop at 1000, so an
    ''' index shared across all four must stay at or below 1000.
    ''' </summary>
    Public PicStr(10000) As String
    Public PicSize(1000) As String
    Public Picdef(1000) As String

    Public cahcePsFamid1TopCNum As Integer

    Public SearchUserIdCNumber As Integer
    Public SearchUserIdParentNumber As Integer

    Public cahcePsFamid1UnderCNum As Integer

    Public cahcePsFamid1Top As Integer
    Public cahcePsFamid1Under As Integer

    Public EditPicForm As String

    Public aLang As String
    Public aLangRtl As Boolean
    Public HebrewInput As System.Windows.Forms.InputLanguage = InputLanguage.DefaultInputLanguage 'the default layout until a Hebrew one is found
    ''' <summary>
    ''' Starts as the same default layout as HebrewInput, so both hold one layout until one of them
    ''' is reassigned.
    ''' </summary>
    Public EnglishInput As System.Windows.Forms.InputLanguage = InputLanguage.DefaultInputLanguage
    Public loadedFamId As Integer
    Public ivid As Integer
    Public VidSec As Integer
    Public WReso As Integer
    Public HReso As Integer
    ''' <summary>
    ''' Both names take the trailing As String, so both ratios are kept as text.
    ''' </summary>
    Public WResoRetio, HResoRetio As String

    'family id
    Public famUserStr20Pics As String
    Public StrFamilyName As String
    Public BackgoundPicSelect As String
    'Tree location
    Public TreeR2L As Boolean
    Public TreeIXp1 As Integer
    Public TreeIXp2 As Integer

    Public FamUserIdEdit As Integer
    Public FamUserNumEdit As Integer
    Public FamUserPicEdit As String
    Public FamUserPicSize As String
    Public FamUserNameEdit As String
    Public FamUserFamilyNameEdit As String
    Public FamUserDateEdit As String
    Public FamUserDateEditLong As String
    Public FamUserMinEdit As Integer
    Public FamUserLoadFamIdEdit As Integer

    Public dateHebMsgError As Boolean
    Public DateTextGandH As String
    '------------------------------------------------------add subject Form
    Public a_StrPicNameSetAll As String
    Public a_StrPicTitle As String
    Public a_StrPicDescribe As String
    Public a_StrPicDate As String
    Public a_StrPicAge As String
    Public a_StrPicPeriod As String
    Public a_StrPicCategory1 As String
    Public a_StrPicCategory2 As String
    Public a_StrPicCategory3 As String
    Public a_StrPicCopyCheck As Boolean 'check to replace file if exist
    '-----------------------------------add pics form
    Public iCntlLoader As Integer
    Public PicCountDragPicLoaderCheck As Integer 'Count for Drage pictures
    Public defPicIsSet As Boolean
    Public PicCountDragPic As Integer 'Count for Drage pictures
    Public findIfPicExistStrShowInArrPic As String

    Public OnlyMonthHebDate As String

    Public DateMistake As Boolean

    Public processId As Integer
    '----------------------------------------------------------------------------------5
    '======================================================================= varaiables Start ========================================================================================================================================================================================================
    Public u_StrDSizeS As String
    Public DateTextGandHstr As String
    Public DateConvertOk As Boolean
    '-----------------------------------family members show
    Public MaxFamilyRows As Integer 'Total rows showing in the list
    Public u_StrFName As String
    Public u_StrMName As String
    Public u_StrOName As String
    Public u_StrOfamName As String
    Public u_StrBfamName As String
    Public u_StrImaName As String
    Public u_StrAbaName As String
    Public u_StrBurnHebD As String
    Public u_StrEndHebD As String
    Public u_strUserInfo1 As String
    Public u_strUserInfo2 As String
    Public u_strUserInfo3 As String
    Public u_StrBurnD As Date
    Public u_StrBritD As Date
    Public u_StrBarD As Date
    Public u_StrEend As Date
    Public u_StrDSize As String
    Public u_StrStam As String
    Public u_StrMin As Integer
    Public u_StrUserId As Integer
    Public u_StrUserNum As Integer
    Public u_StrMinUserNum As Integer
    Public u_StrUserDied As Integer
    Public u_StrAddress As String
    Public u_StrPhone As String
    Public u_StrEmail As String

    Public u_str4 As String
    '-----------------------------------Copy Family variaables
    Public m_StrAbaName As String
    Public m_StrImaName As String
    Public m_StrFamName As String
    Public m_StrImaFamName As String
    Public m_strLang As String

    Public m_StrAbaDate As String
    Public m_StrImaDate As String
    Public m_StrChildNum As Integer
    Public m_StrKidNum As Integer
    Public m_StrFamId As Integer

    Public m_StrAbaGaros As Integer
    Public m_StrImaGrosa As Integer
    Public m_StrGarosFamId As Integer

    Public m_StrParentFamId As Integer
    Public m_StrShowBothFamName As Integer

    Public m_StrWedDate As Date
    Public m_StrWedDateStr As String
    Public m_StrWedDateHeb As String
    Public m_StrWedDateHebNum As String

    Public h_fam As String
    Public h_famOrder As Integer

    Public m_StrVar4 As Integer
    Public m_StrVar3 As Integer
    Public m_StrVar2 As Long
    Public m_StrDSize As String
    Public m_StrUserId As Integer
    Public m_strUserName As String

    ''' <summary>
    ''' The 0-to-24 bound matches MaxFamilyButtonLocation, so a slot number indexes every one of
    ''' these m_StrUsers arrays directly.
    ''' </summary>
    Public m_StrUsersId(24) As Integer
    Public m_StrUsersLoadFamId(24) As Integer
    Public m_StrUsersName(24) As String
    Public m_StrUsersDate(24) As String
    Public m_StrUsersDateStr(24) As String
    Public m_StrUsersDateLong(24) As String
    Public m_StrUsersEDateLong(24) As String
    Public m_StrUsersEDate(24) As String
    Public m_StrUsersEDateStr(24) As String
    Public m_StrUsersHebDate(24) As String
    Public m_StrUsersHebEDate(24) As String
    Public m_StrUsersMin(24) As Integer

    Public m_StrUserMaxPic(24) As String
    Public m_StrUsersPicDefName(24) As String
    Public m_StrUsersPicDefsize(24) As String
    Public m_StrUsersPicDefId(24) As Integer

    ''naseh add
    Public m_StrParentOneSet As String
    Public m_StrFamAddress As String
    Public m_StrFamPhone As String
    Public m_StrFamRemark As String
    Public m_strParentDivorce As String
    Public m_strParentDivorceDate As String

    Public GarosFamOrderNum As Integer
    Public GarosFamOrderMax As Integer

    Public GrosaFamOrderNum As Integer
    Public GrosaFamOrderMax As Integer

    '---------------------------------------Tree variables
    Public g_StrFamIdMaxAba As Integer
    Public g_StrFamIdMaxIma As Integer
    Public g_StrFamIdsAba(1000) As Integer
    Public g_StrFamIdsIma(1000) As Integer
    '----------------------------------------M Familly Form 
    Public c_famId As Integer
    Public c_index As Integer

    Public c_FamName As String
    Public c_FamCheckStatus As String
    '---------------------------------------------------------searchFamName
    Public g_StrFamId As Integer
    Public g_StrAbaName As String
    Public g_StrImaName As String
    Public g_StrFamName As String
    Public g_StrImaFamName As String
    Public g_strLang As String

    Public ShowGarosChild As Boolean
    Public ShowGrosaChild As Boolean
    Public g_StrUserGrosaOrGrosa As Integer

    ''' <summary>
    ''' First index 0 to 2, second 0 to 20; g_StrUserGMax has the same first bound of 2, so one
    ''' first index selects a row in every one of these tables.
    ''' </summary>
    Public g_StrUserGId(2, 20) As Integer
    Public g_StrUserGMax(2) As Integer
    Public g_StrUserGName(2, 20) As String
    Public g_StrUserGDate(2, 20) As String
    Public g_StrUserGPicName(2, 20) As String
    Public g_StrUserGPicSize(2, 20) As String

    '-----------Family check OK
    Public f_StrFamId As Integer
    Public f_StrUserId As Integer
    Public f_StrUserNum As Integer
    Public f_StrChangeUserNum As Integer
    Public f_StrUserNumUpdate As Integer
    Public f_strLoadUserFamid As Integer
    Public f_StrChangeFamId As Integer
    Public f_strLoadUserFamidUpdate As Integer
    Public f_StrChildNum As Integer
    '----------------------------------------------searchFamName
    Public S_StrFamId As Integer
    Public findIfPicExistStr As String
    Public findIfIconExistStr As String
    Public findIfIconExistBoolean As Boolean
    Public findIfFileExistStr As String
    Public findIfFileExistBoolean As Boolean
    '--------------------------------------------AddSubjectPicForm
    Public p_StrPicFullPath As String
    Public p_StrPicName As String
    Public p_StrPicNameSetAll As String
    Public p_StrPicRealName As String
    Public p_StrPicSize As String
    Public p_StrPicTitle As String
    Public p_StrPicDescribe As String
    Public p_StrPicDate As String
    Public p_StrPicPeriod As String
    Public p_StrPicAge As String
    Public p_StrPicDef As String

    Public p_StrDSize As String
    Public p_StrPicId As Integer
    Public p_StrPicToUser As Integer
    Public p_StrPicSavePicId As Integer
    Public p_StrPicToFam As Integer
    Public p_StrPicToZog As Integer
    Public p_strPicShrinked As Integer
    Public p_StrPicCategory1 As Integer
    Public p_StrPicCategory2 As Integer
    Public p_StrPicCategory3 As Integer
    Public p_StrPicDefId As Integer
    Public p_StrPicNotExist As String 'Pic malfunction
    Private c_pic_NumMax As Integer 'The picture droped

    Private c_pic_Name(10000) As String
    Private c_pic_RealName(10000) As String
    Private c_pic_Size(10000) As String
    Private c_pic_Title(10000) As String
    Private c_pic_Describe(10000) As String
    Private c_pic_Date(10000) As String
    Private c_pic_Period(10000) As String
    Private c_pic_Age(10000) As String
    Private c_pic_Def(10000) As String

    ''' <summary>
    ''' In VB.NET every name in this list takes the trailing As Boolean, so all eight are Boolean
    ''' and start False.
    ''' </summary>
    Public p_LockTitle, p_LockDescribe, p_LockDate, p_LockAge, p_LockPeriod, p_LockSubject1, p_LockSubject2, p_LockSubject3 As Boolean
    'Checking database
    Public PublicKey As Integer
    Public checkString As String

    'Drage and Drop Picture To System
    Public DragPicCount As Integer
    Public DragPicUserCount(24) As Integer
    ''' <summary>
    ''' Each of these is a 25 by 1001 grid indexed by the same 0-to-24 slot as DragPicUserCount, and
    ''' all three grids are allocated when the module loads.
    ''' </summary>
    Public DragPicUserStr(24, 1000) As String
    Public DragPicUserSize(24, 1000) As String
    Public DragPicUserdef(24, 1000) As String
    Public p_StrFamilyPicturesMax As Integer
    Public p_StrZogPicturesMax As Integer
    ''' <summary>
    ''' The family picture name, size and title lists share indexes 0 to 10000, so entries at one
    ''' index sit side by side across the three.
    ''' </summary>
    Public p_strfamilyPicName(10000) As String
    Public p_strfamilyPicSize(10000) As String
    Public p_strfamilyPicTitle(10000) As String

    'Subject aba ima --------- AddSubjectPicForm
    Public h_StrHistoryMax As Integer
    Public h_StrHistoryOrder(1000) As Integer
    Public h_StrHistoryText(1000) As String
    Public h_StrHisId As Integer
    Public h_StrHisOrder As Integer
    Public h_StrHisOrderOld As Integer
    Public h_StrHisText As String
    'Subject aba ima ------- AddSubjectPicForm
    Public v_StrVideoMax As Integer
    Public v_StrVideoStartTime(1000) As Integer
    Public v_StrVideoEndTime(1000) As Integer
    Public v_StrVideoFileName(1000) As String
    Public v_StrVideoTitle(1000) As String

    'xTime Hebrew date search Hebrew
    Public CurrentFullHeberewDateNumber As String
    Public StartFullHeberewDateNumber As String
    Public EndFullHeberewDateNumber As String

    Public checkD As String
    Public StartD As String
    Public EndD As String
    Public CurrentD As String
    Public DateYEvent, DateMEvent As String

    Public EngMonthDaysNumberCount As Integer

    Public EventMonthPlusStus As String
    Public PnlEventShow As Boolean

    Public TblSysFixStr, TblSysVar1, TblSysVar2, TblSysVar3, TblSysVar8, TblSysVar10 As String
    Public TblSysNum1, TblSysNum2 As Integer
    Public SetaLang As String
    Public SetaLangRtl As Boolean

    Public keyDone As String
    '------------ system Var
    Public DateSyntaxInt As Integer
    Public ShowUserPicInFam As String
    Public ShowHebDates As String

    Public ShowEventsBy As String
    Public playMusic As Boolean
    Public DefMusicPlay As String
    Public MusicVolume As String

    Public changePartOfDate As String
    Public GarosFamOrder As String

    Public SetSize As String

    '-------------- Pic Var
    Public PicTiming As Integer
    Public UserBigPic As String
    Public ChangeUserPic As String
    Public CopyPicBackup As String
    Public CopyPicBackuptmp As String

    Public ColorSet As String
    '-------------- All Var
    Public LicenseEdit8Key As String
    Public LicenseView8Key As String
    Public StartFamId As Integer
    Public StartFamName As String

    ''' <summary>
    ''' DateKeyRegister and DateKeyLastAccess are both String; only DayTimeCache is Integer.
    ''' </summary>
    Public DateKeyRegister, DateKeyLastAccess As String, DayTimeCache As Integer
    Public DayTime As Integer
    Public DateKeyRegisterDate As Date

    Public strEngDateCompare, strHebDateCompare As String
    Public strDateCompareConflict As Boolean
    '-------------f_language
    Public DateCultureStr As String
    Public DateCultureStrDate As Date
    Public DateCultureStrDateStr As String
    Public DateStrFormatM As String

    'fix date name hebrew
    Public ch As String

    '---------------------------------------------------------Subject
    Public KeyAllowed As Boolean
    Public p_SubjectText As String
    Public p_SubjectId As Integer

    Public maxSubject As Integer
    ''' <summary>
    ''' subjectNum and subjectText both run 0 to 100, so maxSubject can index them only up to 100.
    ''' </summary>
    Public subjectNum(100) As Integer
    Public subjectText(100) As String

    'add subject
    Public MyFamilyPicAndInfoId As Integer
    Public MyFamilyPicAndInfoStatus As String

    'my family form Pic file
    Public UserDeployNotSetYet As Boolean


    'Date sysntax
    Public CheckDfs As Date, CheckDStr, CheckDsize As String
    Public lblXDateSyntaxOk As Boolean
    Public lblDateValidation As String
    Public lblDateMask As Boolean
    Public lblYDateSyntaxOk As Boolean
    Public y_StrDSize As String

    Public CheckDatesWith00DateOnStr, CheckDatesWith00DateOnTxt As String
    Public CheckDatesWith00DateNeedUpdate As Boolean

    Public PPsAppExist As Boolean
    Public ExcelAppExist As Boolean


    'For Ram
    Public hSize, tSize, wSize, lSize As Integer
    Public HdCrypkey, DateCrypkey, LicCrypkey As String
    Public HDSerialCryp, DateCryp As String

    Public StrHebrewDateString As String

    Public DatePartSearch As String
    Public DateD As String
    Public DateM As String
    Public DateY As String
    Public timeH As String
    Public timeM As String
    Public timeS As String
    Public DateCurrent As Date
    Public DateCurrentStr As String

    Public CurrentHebDate As String
    Public CurrentEngDate As String

    'For excel
    Public pp As Object

    'Color
    Public colorPicFromDialog As Color
    Public ColorSelectInt As Integer
    Public ColorSelectIntLow As Integer
    Public ColorSelectIntHigh As Integer
    Public ColorSelectIntSet As Integer


    Public HsizeFound As Boolean
    Public LoadFamilyFullNameStr As String

    '---------------Time Event
    Public UserDateMonthEventMax(4) As Integer ' Max event user

    ''' <summary>
    ''' Every table here shares the first bound of 4 with UserDateMonthEventMax, so one first index
    ''' selects a matching row in each of them, with up to 5001 entries per row.
    ''' </summary>
    Public UserDateMonthUName(4, 5000) As String ' User enu user
    Public UserDateMonthFName(4, 5000) As String
    Public UserDateMonthMin(4, 5000) As String
    Public UserDateMonthMother(4, 5000) As String
    Public UserDateMonthFather(4, 5000) As String

    Public UserDateMonthDate(4, 5000) As String ' User date
    Public UserDateMonthDateNumber(4, 5000) As String 'Hebrew date change to number
    Public UserDateMonthDateToday(4, 5000) As String ' if date is seted show
    Public UserDateMonthEventType(4, 5000) As String ' Type month is for month event, Dead is for day event
    Public UserDateMonthId(4, 5000) As Integer
    Public UserDateMonthDateInDays(4, 5000) As String
    Public UserDateMonthDateNumYears(4, 5000) As String
    Public ShowNomi As Boolean

    ''' <summary>
    ''' Created once when the module loads and shared by every caller.
    ''' </summary>
    Public il As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("he-IL") 'set Culture in Hebrew

    ''' <summary>
    ''' Returns the base folder the running program's application domain was loaded from, whatever
    ''' the current working directory is.
    ''' </summary>
    Function App_Path() As String
        App_Path = System.AppDomain.CurrentDomain.BaseDirectory
    End Function
    ''' <summary>
    ''' A path as one argument for a started program (explorer.exe, rundll32): "\" becomes the
    ''' system's separator and the whole is quoted, so spaces don't split it.
    ''' </summary>
    Function ShellPath(ByVal path As String) As String
        ' For example, C:\My Pics comes back wrapped in double quotes; on Windows the separator
        ' already is a backslash, so there the Replace leaves the text as it is.
        Return """" & path.Replace("\", IO.Path.DirectorySeparatorChar) & """"
    End Function
    ''' <summary>
    ''' Converts the numeric date in DateTextGandH to a Hebrew calendar date written in letters and
    ''' stores it back in the same field. Empty input returns at once with nothing changed. A bad
    ''' year or an impossible date sets DateMistake to True and returns with DateTextGandH as it
    ''' was. The Sub only ever sets DateMistake to True, so a caller must clear it before the call
    ''' to read it reliably afterwards.
    ''' </summary>
    Public Sub DateGtoHFunction()

        If DateTextGandH = "" Then
            Exit Sub
        End If

        ' These locals shadow the module fields DateD and DateM, so the module-level values are
        ' not touched here; the "0" start stays if DateStrFormatM is none of the four codes
        ' handled below.
        Dim DateYStr As String = "0"
        Dim DateD As String = "0"
        Dim DateM As String = "0"

        ' m and my read day-first text, so "25/12/2024" gives DateD "25" and DateM "12"; s and sy
        ' read month-first, so "12/25/2024" gives the same pair. Only characters 1-2, 4-5 and 7-10
        ' are read, so the separator characters are never checked.
        If DateStrFormatM = "m" Or DateStrFormatM = "my" Then
            DateD = (Mid(DateTextGandH, 1, 2))
            DateM = (Mid(DateTextGandH, 4, 2))
        End If
        If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then
            DateD = (Mid(DateTextGandH, 4, 2))
            DateM = (Mid(DateTextGandH, 1, 2))
        End If

        DateYStr = (Mid(DateTextGandH, 7, 4))
        Dim ShowOnlyYear As String = "0"
        ' A zero day means only the month and year are known: the day becomes 01 so a real date
        ' can be built, and ShowOnlyYear "2" later drops the day from the text. Zero day and zero
        ' month means only the year is known: both become 01, and ShowOnlyYear "1" keeps only the
        ' year. A zero month with a real day is left alone and then fails the IsDate test.
        If DateD = "00" And Not DateM = "00" Then
            DateD = "01"
            ShowOnlyYear = "2"
        End If
        If DateD = "00" And DateM = "00" Then
            DateD = "01"
            DateM = "01"
            ShowOnlyYear = "1"

        End If

        ' The year text is compared as a number, so "00/00/1599" exits here with DateMistake set
        ' before any calendar call. The 1600 to 2238 window lies inside the date range the .NET
        ' HebrewCalendar accepts.
        If DateYStr < 1600 Or DateYStr > 2238 Then
            DateMistake = True
            Exit Sub
        End If

        ' The IsDate check runs for m, my, s and sy, so an impossible day such as 31/02 never
        ' reaches the DateTime constructor, which would throw.
        If DateStrFormatM = "m" Or DateStrFormatM = "my" Then
            If Not IsDate(DateD & "/" & DateM & "/" & DateYStr) Then
                DateMistake = True
                Exit Sub
            End If
        End If

        If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then
            If Not IsDate(DateM & "/" & DateD & "/" & DateYStr) Then
                DateMistake = True
                Exit Sub
            End If
        End If

        ' The text parts are converted to integers here; by this point IsDate has already accepted
        ' the same day, month and year.
        Dim GregorianDate As Date = New System.DateTime( _
      DateYStr, DateM, DateD, _
      New System.Globalization.GregorianCalendar())
        Dim HebrewCalendar As New System.Globalization.HebrewCalendar()

        ' Twelve names, indexed by Hebrew month number minus one, used in common years.
        Dim MonNmHeb As String() = {"תשרי", "חשוון", "כסלו", "טבת", "שבט", _
            "אדר", "ניסן", "אייר", "סיון", "תמוז", "אב", "אלול"}

        ' Thirteen names for leap years, where HebrewCalendar numbers the months 1 to 13; the
        ' extra entry sits in sixth place, so every later name is shifted by one compared with the
        ' twelve-name list.
        Dim MonNmHebShmString As String() = {"תשרי", "חשוון", "כסלו", "טבת", "שבט", _
              "אדר א'", "אדר ב'", "ניסן", "אייר", "סיון", "תמוז", _
               "אב", "אלול"}

        ' Day, month and year are all read from the one Gregorian date, so together they describe
        ' the same Hebrew day; the year is the full Hebrew year number.
        Dim DateOfM As Integer = _
            HebrewCalendar.GetDayOfMonth(GregorianDate)
        Dim MonNumOfY As Integer = _
            HebrewCalendar.GetMonth(GregorianDate)
        Dim YearOfLyear As Integer = _
            HebrewCalendar.GetYear(GregorianDate)

        ' The leap test decides which name list matches MonNumOfY. The twelve-name list in a leap
        ' year would give wrong names from the sixth month on and would run past its end in month
        ' 13.
        If HebrewCalendar.IsLeapYear(YearOfLyear) = True Then
            ' The full form is the day letters, a space, a prefix letter joined to the month name,
            ' a space, and the year letters. Only the last three digits of the year are written:
            ' Hebrew year 5785 is passed as 785.
            DateTextGandH = GematriaRev(DateOfM) & " ב" & MonNmHebShmString(MonNumOfY - 1) & " " & GematriaRev(YearOfLyear - 5000)
            OnlyMonthHebDate = MonNmHebShmString(MonNumOfY - 1)
            ' The full text is built first and then replaced for partial dates, while
            ' OnlyMonthHebDate keeps the month name in every case.
            If ShowOnlyYear = "1" Then
                DateTextGandH = GematriaRev(YearOfLyear - 5000)
            ElseIf ShowOnlyYear = "2" Then
                DateTextGandH = MonNmHebShmString(MonNumOfY - 1) & " " & GematriaRev(YearOfLyear - 5000)
            End If

        Else
            ' Same layout as the leap branch, using the twelve-name list.
            DateTextGandH = GematriaRev(DateOfM) & " ב" & MonNmHeb(MonNumOfY - 1) & " " & GematriaRev(YearOfLyear - 5000)
            OnlyMonthHebDate = MonNmHeb(MonNumOfY - 1)

            If ShowOnlyYear = "1" Then
                DateTextGandH = GematriaRev(YearOfLyear - 5000)
            ElseIf ShowOnlyYear = "2" Then
                DateTextGandH = MonNmHeb(MonNumOfY - 1) & " " & GematriaRev(YearOfLyear - 5000)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes a number as letters, using one letter or letter group for each of the hundreds, tens
    ''' and units digits, then adds a punctuation mark. Digits above the hundreds are dropped
    ''' through Mod 1000. It is called with day numbers 1 to 30 and with Hebrew years less 5000.
    ''' </summary>
    Private Function GematriaRev(ByVal value As Integer) As String
        Dim AM, BM, CM As Integer
        Dim CN As String = ""
        Dim LettsUnit As String() = {"א", "ב", "ג", "ד", "ה", "ו", "ז", "ח", "ט"}
        Dim LettsTen As String() = {"י", "כ", "ל", "מ", "נ", "ס", "ע", "פ", "צ"}
        Dim LettsHun As String() = {"ק", "ר", "ש", "ת", "תק", "תר", "תש", "תת", "תתק", "תתר"}

        ' Int floors the Double that the / division produces, so 785 gives AM 5, BM 8 and CM 7.
        AM = Int(value Mod 10)
        BM = Int((value Mod 100) / 10)
        CM = Int((value Mod 1000) / 100)

        ' Hundreds 1 to 9 map to LettsHun entries 0 to 8; for 785, CM 7 picks entry 6, a
        ' two-letter group.
        If CM >= 1 Then
            CN = LettsHun(CM - 1)

        End If
        ' A tens digit of 1 with units 5 or 6 is written as a fixed letter pair instead of the
        ' usual tens letter plus units letter. Every other value joins the tens letter and the
        ' units letter, skipping either one when its digit is 0. For 785 this adds LettsTen(7) and
        ' then LettsUnit(4).
        If AM = 5 And BM = 1 Then
            CN = CN & "טו"
        ElseIf AM = 6 And BM = 1 Then
            CN = CN & "טז"
        ElseIf AM = 0 And BM = 0 Then
            CN = CN & ""
        ElseIf BM = 0 Then
            CN = CN & LettsUnit(AM - 1)
        ElseIf AM = 0 Then
            CN = CN & LettsTen(BM - 1)
        Else : CN = CN & LettsTen(BM - 1) & LettsUnit(AM - 1)
        End If
        ' A single letter gets an apostrophe after it, as for day 1 or day 30. Longer text gets a
        ' double quote before its last letter, so 785 comes out as four letters with the mark
        ' between the third and the fourth.
        If CN.Length = 1 Then
            CN = CN & "'"
        Else : CN = CN.Substring(0, CN.Length - 1) & """" & CN.Substring(CN.Length - 1, 1)
        End If
        Return CN
    End Function
End Module
