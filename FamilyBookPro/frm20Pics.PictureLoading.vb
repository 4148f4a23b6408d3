' Loads the picture records this form shows and prepares its first view. On Load, the mode in
' FormFocus20PicsShow picks a loader; each shown loader queries tbl_pic, skips rows whose image
' file is not found under FBPicFolderLocation, and fills the shared 1-based arrays (User20PicId,
' User20PicName, pictitle, picdate, the subject arrays and the rest). It also fills the *Def
' fields from a row flagged as default. The loaders then set Fam20MaxPic and pic20SetMaxCount, the
' number of 20-picture pages, which Load uses to enable paging after LoadsetPic and LoadUserDefPic
' have filled the view. Subject numbers and texts are translated through the
' subjectNum/subjectText tables by two lookup routines that pass values in the shared SubNumCheck
' and SubTextCheck fields, so getSubjects runs before any loader.
Partial Public Class frm20Pics
    Inherits System.Windows.Forms.Form

    'default pic defenitions
    'end of default pic defenitions

    Private Sub frm20Pics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmTop.StopAllFrmTopAction()
        ' The form takes 95% of HReso in height and 93.75% of WReso in width; for example, HReso
        ' 1000 gives a height of 950.
        Me.Height = HReso * 9.5 / 10
        Me.Width = WReso * 7.5 / 8
        ' Centring uses the client area size rather than the outer size; for example, HReso 1000
        ' with a client height of 920 gives Top 40.
        Me.Top = (HReso - Me.ClientSize.Height) / 2
        Me.Left = (WReso - Me.ClientSize.Width) / 2
        ' Paging starts on the first set of 20, and the Forward/Back setup at the end of Load
        ' compares against this value.
        pic20SetCount = 1

        SetFormLang() 'טעינת שפה
        ' PnlBigPic covers the whole Tbl20 grid while the pictures load, and it is hidden again
        ' once loading ends.
        PnlBigPic.Size = New Size(Tbl20.Width, Tbl20.Height)
        PnlBigPic.Location = New Point(0, 0)
        PicBig.Visible = False
        PnlBigPic.Visible = True

        ' Centres the wait label in the panel; for example, a panel 800 wide with a label 200 wide
        ' gives X = 300.
        LblWait.Location = New Point((PnlBigPic.Width - LblWait.Width) / 2, (PnlBigPic.Height - LblWait.Height) / 2)

        PictureBox1.Visible = False

        'loading the keep the default pic 
        PicNameDef = "none"
        ' PicNameDef has just been reset to "none", so if no loaded row carries picdef "1",
        ' LoadUserDefPic falls back to FBEmpty.jpg.
        set20Pic()
        ' Must run before the loaders, because they call findSubjectNumToText, which reads
        ' subjectNum, subjectText and maxSubject.
        getSubjects()

        TlpWait.Dock = DockStyle.Fill
        ProgressBar1.Value = 0
        ' The bar runs from 0 to 10, and loadFamilyPic moves it to 2, 6, 8 and 9 as its phases
        ' finish.
        ProgressBar1.Maximum = 10

        'load the pictures
        If FormFocus20PicsShow = "ShowUserPic" Then 'פתיחה מטופס העלאה התחברות משתמש
            ' loadUserPic builds its own query from FamUserIdEdit, not from u_StrUserId.
            u_StrUserId = FamUserIdEdit
            loadUserPic() 'load the pictures of one member
            LblUserFullName.Text = famUserStr20Pics
        End If
        If FormFocus20PicsShow = "ShowFamilyPic" Then 'פתיחה מטופס המשפחה פתיחת  תמונות משפחה
            ' ChkPicDef is hidden in family and ShowZogPic modes and is only left untouched in
            ' ShowUserPic mode.
            ChkPicDef.Visible = False
            loadFamilyPic() 'load the pictures of the family
            ' Only "Heb" and "Eng" are handled, so with any other aLang the label and form title
            ' keep their previous text.
            If aLang = "Heb" Then LblUserFullName.Text = "משפחת " & famUserStr20Pics
            If aLang = "Eng" Then LblUserFullName.Text = famUserStr20Pics & " Family"
            If aLang = "Heb" Then Me.Text = "תמונות של " & LblUserFullName.Text
            If aLang = "Eng" Then Me.Text = "Pictures of " & LblUserFullName.Text
        End If
        If FormFocus20PicsShow = "ShowZogPic" Then
            ChkPicDef.Visible = False
            loadZogPic() 'load the pictures of the couple
            If aLang = "Heb" Then LblUserFullName.Text = "הזוג " & famUserStr20Pics
            If aLang = "Eng" Then LblUserFullName.Text = famUserStr20Pics & " Couple"
            If aLang = "Heb" Then Me.Text = "תמונות של " & LblUserFullName.Text
            If aLang = "Eng" Then Me.Text = "Pictures of " & LblUserFullName.Text
        End If
        'end of load the pictures

        'is there missing pictures?
        If Fam20MaxPicTemp > 0 Then
            ' Fam20MaxPicTemp is the missing-file counter that loadUserPic adds to, while
            ' loadFamilyPic counts missing files in a local variable instead.
            If aLang = "Heb" Then lblMessage.Text = Fam20MaxPicTemp & " תמונות חסרות"
            If aLang = "Eng" Then lblMessage.Text = Fam20MaxPicTemp & " are missing "
            tmrMessage.Enabled = True
        End If

        ' Called only after a loader has filled the picture arrays and pic20SetMaxCount.
        Me.LoadsetPic() 'load the 20 pictures
        Me.Loadnumbers()
        bigX = 1
        ' With loading done, the cover panel and wait controls give way to PicBig.
        PnlBigPic.BorderStyle = BorderStyle.None
        PnlBigPic.Visible = False
        PicBig.Visible = True
        LblWait.Visible = False
        TlpWait.Visible = False
        ' Shows the default picture in PictureBox1 and copies its details into the edit fields.
        Me.LoadUserDefPic()
        Me.PictureBox1Show()

        ' pic20SetCount starts at 1, so Forward is enabled only when pic20SetMaxCount is 2 or
        ' more.
        If pic20SetCount >= pic20SetMaxCount Then
            BtnForward.Enabled = False
        Else
            BtnForward.Enabled = True
        End If
        ' Back starts disabled because the view always opens on set 1.
        BtnBack.Enabled = False
    End Sub
    ''' <summary>
    ''' Uses findIfPicExistStr as it stands after findIfPicExist returns, so the image shown is
    ''' whatever path that routine leaves there. It then copies the *Def values set by a loader into
    ''' the name, title, description, date, period, age and category controls, and records the
    ''' current name and size in currentPicName and currentPicSize.
    ''' </summary>
    Private Sub LoadUserDefPic()
        With PictureBox1
            If PicNameDef = "none" Then
                findIfPicExistStr = FBPicFolderLocation & "\" & "FBEmpty.jpg"
                findIfPicExist()
                .ImageLocation = findIfPicExistStr
                ' picsizeSet must be set before PictureBox1Show, which is called next; the empty
                ' image always uses "H", and a real default picture uses its own picsizeDef.
                picsizeSet = "H"
                Me.PictureBox1Show()
                PictureBox1.Visible = True
                ' Only the empty image is docked to fill; a real default picture keeps the docking
                ' it already had.
                PictureBox1.Dock = DockStyle.Fill
            Else
                findIfPicExistStr = FBPicFolderLocation & "\" & PicNameDef
                findIfPicExist()
                .ImageLocation = findIfPicExistStr
                picsizeSet = picsizeDef
                Me.PictureBox1Show()
                PictureBox1.Visible = True
            End If
        End With
        lblPicId.Text = PicIdDef
        ' Len counts characters, so names up to 25 characters get 8 pt Tahoma and longer ones 7
        ' pt; for example, a 30-character name gets 7 pt.
        If Len(PicNameDef) < 26 Then
            LblPicNameText.Font = New Font("Tahoma", 8, FontStyle.Regular)
        Else
            LblPicNameText.Font = New Font("Tahoma", 7, FontStyle.Regular)
        End If
        LblPicNameText.Text = PicNameDef
        currentPicName = PicNameDef
        currentPicSize = picsizeDef
        TxtPicTitle.Text = pictitleDef
        TxtPicDescribe.Text = picdescribeDef
        DateCultureStr = picdateDef
        ' DateCulture reads DateCultureStr and leaves its result in DateCultureStrDateStr, so the
        ' value must be set first and the result read right after.
        DateCulture()
        ' For the "11/11/1111" date the box shows only the empty mask; otherwise it shows
        ' picdateDef as stored, not the converted string.
        If DateCultureStrDateStr = "11/11/1111" Then
            TxtPicDate.Text = "  /  /"
        Else
            TxtPicDate.Text = picdateDef
        End If
        TxtPicPeriod.Text = picperiodDef
        TxtPicAge.Text = userageDef
        ' SubNumCheck and SubTextCheck are shared, so each of the three categories follows set,
        ' call, read in that order; a number of 0 or one not in the table gives empty text.
        SubNumCheck = userSubjectDef1
        findSubjectNumToText()
        CmbCategory1.Text = SubTextCheck
        SubNumCheck = userSubjectDef2
        findSubjectNumToText()
        CmbCategory2.Text = SubTextCheck
        SubNumCheck = userSubjectDef3
        findSubjectNumToText()
        CmbCategory3.Text = SubTextCheck
    End Sub
    Private Sub getSubjects()
        getAllSubjects()
    End Sub
    ''' <summary>
    ''' Looks up the subject text for SubNumCheck in entries 0 to maxSubject - 1 and leaves it in
    ''' SubTextCheck, which is empty when nothing matches (subject 0 is no subject). When several
    ''' entries match, the last one wins.
    ''' </summary>
    Private Sub findSubjectNumToText()
        Dim sCount As Integer
        SubTextCheck = ""
        ' If maxSubject is 0, the loop does not run and SubTextCheck stays empty.
        For sCount = 0 To maxSubject - 1
            If subjectNum(sCount) = SubNumCheck Then
                SubTextCheck = subjectText(sCount)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Does the reverse of findSubjectNumToText: the text comes in through SubTextCheck and the
    ''' number goes out in SubNumCheck, which is -1 when nothing matches. When several entries
    ''' match, the last one wins.
    ''' </summary>
    Private Sub findSubjectTextToNum()
        Dim sCount As Integer
        SubNumCheck = -1
        ' If maxSubject is 0, the loop does not run and SubNumCheck stays -1.
        For sCount = 0 To maxSubject - 1
            If subjectText(sCount) = SubTextCheck Then
                SubNumCheck = subjectNum(sCount)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reads every tbl_pic row whose userid is FamUserIdEdit into the shared arrays, keeps only
    ''' rows whose file exists, and sets the default-picture fields and the page count.
    ''' </summary>
    Private Sub loadUserPic()
        If con.State = ConnectionState.Closed Then con.Open()
        ' Fill adds rows to an existing table, so the shared DataSet is cleared first to drop rows
        ' from any earlier query.
        ds.Clear()
        sql = "SELECT * FROM tbl_pic where userid = " & FamUserIdEdit
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "pictures")
        ' Starts as the total row count and drops by the missing-file count after the loop.
        Fam20MaxPic = ds.Tables("pictures").Rows.Count
        'end of pic set count can increase and decrease

        Dim fCount As Integer
        ' fInCount is raised before each store, so slots start at 1 and slot 0 is not written;
        ' with three rows and the second file missing, rows 1 and 3 land in slots 1 and 2.
        Dim fInCount As Integer = 0 'for the fileexists
        For fCount = 0 To Fam20MaxPic - 1
            If System.IO.File.Exists(FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(fCount).Item(1).ToString) Then 'check if pic exists 'tbl_pic:   00-id   01-picname   02-userid   03-famid   04-zogid   05-childid   06-picplace  07-picdef   08-pictitle   09-picdescribe  10-date 11-picperiod 12-userage
                fInCount += 1
                User20PicId(fInCount) = ds.Tables("pictures").Rows(fCount).Item(0).ToString
                User20PicName(fInCount) = ds.Tables("pictures").Rows(fCount).Item(1).ToString
                picsize(fInCount) = ds.Tables("pictures").Rows(fCount).Item(3).ToString
                pictitle(fInCount) = ds.Tables("pictures").Rows(fCount).Item(8).ToString
                picdescribe(fInCount) = ds.Tables("pictures").Rows(fCount).Item(9).ToString
                defpic(fInCount) = ds.Tables("pictures").Rows(fCount).Item(7).ToString
                picdateSize(fInCount) = ds.Tables("pictures").Rows(fCount).Item(15).ToString  'מס בשביל גודל התאריך
                ' CheckUdates takes its input from CheckDsize and CheckDfs and returns it in
                ' CheckDStr, so both fields are set just before the call and CheckDStr is read
                ' just after.
                CheckDsize = ds.Tables("pictures").Rows(fCount).Item(15).ToString    'בדיקת גודל תאריך
                CheckDfs = ds.Tables("pictures").Rows(fCount).Item(10).ToString
                CheckUdates()   'בדיקת עברית אנגלית לתאריך  
                picdate(fInCount) = CheckDStr   'הפיכת התאריך לאנגלי למסד נתונים ובדיקה עם MSGBOX
                picperiod(fInCount) = ds.Tables("pictures").Rows(fCount).Item(11).ToString
                userage(fInCount) = ds.Tables("pictures").Rows(fCount).Item(12).ToString
                ' Columns 19, 20 and 21 hold the three subject numbers. A 0 stores empty text and
                ' number 0 without a lookup; otherwise the number is kept even when the lookup
                ' finds no text.
                SubNumCheck = ds.Tables("pictures").Rows(fCount).Item(19).ToString  'השינוי היחיד בין השורות
                If SubNumCheck = 0 Then 'השינוי היחיד בין השורות
                    userSubject1(fInCount) = ""
                    userSubject1Num(fInCount) = 0
                Else
                    Call findSubjectNumToText() 'מחלפת מהנתונים בבסיס הנתונים  של מס המקצוע למלל המקצוע
                    userSubject1(fInCount) = SubTextCheck
                    userSubject1Num(fInCount) = SubNumCheck  'השינוי היחיד בין השורות
                End If
                SubNumCheck = ds.Tables("pictures").Rows(fCount).Item(20).ToString
                If SubNumCheck = 0 Then
                    userSubject2(fInCount) = ""
                    userSubject2Num(fInCount) = 0
                Else
                    Call findSubjectNumToText() 'מחלפת מהנתונים בבסיס הנתונים  של מס המקצוע למלל המקצוע
                    userSubject2(fInCount) = SubTextCheck
                    userSubject2Num(fInCount) = SubNumCheck  'השינוי היחיד בין השורות
                End If
                SubNumCheck = ds.Tables("pictures").Rows(fCount).Item(21).ToString
                If SubNumCheck = 0 Then
                    userSubject3(fInCount) = ""
                    userSubject3Num(fInCount) = 0
                Else
                    Call findSubjectNumToText() 'מחלפת מהנתונים בבסיס הנתונים  של מס המקצוע למלל המקצוע
                    userSubject3(fInCount) = SubTextCheck
                    userSubject3Num(fInCount) = SubNumCheck  'השינוי היחיד בין השורות
                End If
                ' A row with picdef "1" copies its values into the *Def fields; if several rows
                ' are flagged the last one found wins, and if none is, PicNameDef stays "none".
                If defpic(fInCount) = "1" Then
                    PicIdDef = User20PicId(fInCount) 'השינוי היחיד בין השורות
                    PicNameDef = User20PicName(fInCount)
                    picsizeDef = picsize(fInCount)
                    pictitleDef = pictitle(fInCount)
                    picdescribeDef = picdescribe(fInCount)
                    picdateDef = picdate(fInCount)
                    picperiodDef = picperiod(fInCount)
                    userageDef = userage(fInCount)
                    userSubjectDef1 = userSubject1Num(fInCount)
                    userSubjectDef2 = userSubject2Num(fInCount)
                    userSubjectDef3 = userSubject3Num(fInCount)
                End If
            Else 'when the pic is missig - file doesnt exists ''
                Fam20MaxPicTemp += 1
            End If
        Next
        Fam20MaxPic = Fam20MaxPic - Fam20MaxPicTemp
        ' For example, 45 rows with 3 missing files give Fam20MaxPic 42 and Ceiling(2.1) = 3 sets;
        ' with no pictures the result is 0, so Load disables Forward.
        pic20SetMaxCount = Math.Ceiling(Fam20MaxPic / 20)
        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' Works in up to three phases. Family rows by famid fill slots from 1. Then, when
    ''' ShowUserPicInFam is "True", each member's own rows by userid are appended, followed by rows
    ''' whose zogid equals m_StrFamId. Only the first phase can set the *Def fields. Unlike
    ''' loadUserPic, dates are not passed through CheckUdates; the "11/11/1111" value is simply
    ''' stored as empty text.
    ''' </summary>
    Private Sub loadFamilyPic()
        If con.State = ConnectionState.Closed Then con.Open()
        ProgressBar1.Value = 2
        Dim tempFam20MaxPic As Integer
        ds.Clear()
        sql = "SELECT * FROM tbl_pic where famid = " & m_StrFamId
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.Fill(ds, "pictures")
        Fam20MaxPic = ds.Tables("pictures").Rows.Count
        'end of pic set count can increase and decrease

        Dim fCount As Integer
        ' fInCount starts at 0, so the family rows fill slots from 1 in the same way as
        ' loadUserPic.
        Dim fInCount As Integer 'for the fileexists
        Dim fIncheckExist As Integer
        Dim fIncheckNumber As Integer
        Dim fInPicIndex As Integer
        For fCount = 0 To Fam20MaxPic - 1
            If System.IO.File.Exists(FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(fCount).Item(1).ToString) Then 'check if pic exists
                fInCount += 1
                User20PicId(fInCount) = ds.Tables("pictures").Rows(fCount).Item(0).ToString
                User20PicName(fInCount) = ds.Tables("pictures").Rows(fCount).Item(1).ToString
                picsize(fInCount) = ds.Tables("pictures").Rows(fCount).Item(3).ToString
                pictitle(fInCount) = ds.Tables("pictures").Rows(fCount).Item(8).ToString
                picdescribe(fInCount) = ds.Tables("pictures").Rows(fCount).Item(9).ToString
                defpic(fInCount) = ds.Tables("pictures").Rows(fCount).Item(7).ToString
                ' The "11/11/1111" value becomes an empty picdate here, while any other date is
                ' stored exactly as read.
                If ds.Tables("pictures").Rows(fCount).Item(10).ToString = "11/11/1111" Then ' אם התאריך 1111 מחזיר ריק
                    picdate(fInCount) = ""
                Else
                    picdate(fInCount) = ds.Tables("pictures").Rows(fCount).Item(10).ToString
                End If
                picperiod(fInCount) = ds.Tables("pictures").Rows(fCount).Item(11).ToString
                userage(fInCount) = ds.Tables("pictures").Rows(fCount).Item(12).ToString
                SubNumCheck = ds.Tables("pictures").Rows(fCount).Item(19).ToString
                If SubNumCheck = 0 Then
                    userSubject1(fInCount) = ""
                    userSubject1Num(fInCount) = 0
                Else
                    Call findSubjectNumToText() 'מחלפת מהנתונים בבסיס הנתונים  של מס המקצוע למלל המקצוע
                    userSubject1(fInCount) = SubTextCheck
                    userSubject1Num(fInCount) = SubNumCheck
                End If
                SubNumCheck = ds.Tables("pictures").Rows(fCount).Item(20).ToString
                If SubNumCheck = 0 Then
                    userSubject2(fInCount) = ""
                    userSubject2Num(fInCount) = 0
                Else
                    Call findSubjectNumToText() 'מחלפת מהנתונים בבסיס הנתונים  של מס המקצוע למלל המקצוע
                    userSubject2(fInCount) = SubTextCheck
                    userSubject2Num(fInCount) = SubNumCheck
                End If
                SubNumCheck = ds.Tables("pictures").Rows(fCount).Item(21).ToString
                If SubNumCheck = 0 Then
                    userSubject3(fInCount) = ""
                    userSubject3Num(fInCount) = 0
                Else
                    Call findSubjectNumToText() 'מחלפת מהנתונים בבסיס הנתונים  של מס המקצוע למלל המקצוע
                    userSubject3(fInCount) = SubTextCheck
                    userSubject3Num(fInCount) = SubNumCheck
                End If
                If defpic(fInCount) = "1" Then
                    PicIdDef = User20PicId(fInCount)
                    PicNameDef = User20PicName(fInCount)
                    picsizeDef = picsize(fInCount)
                    pictitleDef = pictitle(fInCount)
                    picdescribeDef = picdescribe(fInCount)
                    picdateDef = picdate(fInCount)
                    picperiodDef = picperiod(fInCount)
                    userageDef = userage(fInCount)
                    userSubjectDef1 = userSubject1Num(fInCount)
                    userSubjectDef2 = userSubject2Num(fInCount)
                    userSubjectDef3 = userSubject3Num(fInCount)
                End If
            Else 'when the pic is missig - file doesnt exists 
                fIncheckExist += 1
            End If
        Next
        ' After this subtraction Fam20MaxPic equals the number of filled slots, and the appending
        ' phases below rely on that.
        Fam20MaxPic = Fam20MaxPic - fIncheckExist
        ProgressBar1.Value = 6

        If con.State = ConnectionState.Open Then con.Close()
        If con.State = ConnectionState.Closed Then con.Open()


        ' The setting is compared as the string "True", so any other text skips both appending
        ' phases.
        If ShowUserPicInFam = "True" Then
            'load the pictures for the users as well as 

            For fIncheckNumber = 1 To 22

                ' Slots above m_StrChildNum and below 21 are skipped, and slots 21 and 22 are
                ' always read. With m_StrChildNum = 3, slots 1 to 3, 21 and 22 are queried.
                If fIncheckNumber > m_StrChildNum And fIncheckNumber < 21 Then
                Else

                    tempFam20MaxPic = m_StrUsersId(fIncheckNumber)
                    If tempFam20MaxPic <> 0 Then
                        ' fInCount restarts for each member, so fInPicIndex = Fam20MaxPic +
                        ' fInCount continues straight after the last filled slot. With 25 family
                        ' pictures, a member with 4 found files fills 26 to 29, Fam20MaxPic
                        ' becomes 29, and the next member starts at 30.
                        fInCount = 0
                        ds.Clear()
                        sql = "SELECT * FROM tbl_pic where  userid = " & tempFam20MaxPic
                        da = New OleDb.OleDbDataAdapter(sql, con)
                        da.Fill(ds, "pictures")
                        ' fIncheckExist is reused as this query's row count; the For bound is read
                        ' once on entry, so raising fIncheckExist in the Else branch does not add
                        ' iterations.
                        fIncheckExist = ds.Tables("pictures").Rows.Count

                        For fCount = 0 To fIncheckExist - 1
                            If System.IO.File.Exists(FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(fCount).Item(1).ToString) Then 'check if pic exists
                                fInCount += 1
                                fInPicIndex = Fam20MaxPic + fInCount 'הסיבה למשתנה זה הוא כאשר קיימות למשל 25 תמונות בפעם 2 שנתונים לא מתחברים אחד לשני
                                ' Appended rows never touch the *Def fields, so a picdef "1" row
                                ' found here does not change the default picture.
                                User20PicId(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(0).ToString
                                User20PicName(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(1).ToString
                                picsize(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(3).ToString
                                pictitle(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(8).ToString
                                picdescribe(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(9).ToString
                                defpic(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(7).ToString
                                If ds.Tables("pictures").Rows(fCount).Item(10).ToString = "11/11/1111" Then ' אם התאריך 1111 מחזיר ריק
                                    picdate(fInPicIndex) = ""
                                Else
                                    picdate(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(10).ToString
                                End If
                                picperiod(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(11).ToString
                                userage(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(12).ToString
                                SubNumCheck = ds.Tables("pictures").Rows(fCount).Item(19).ToString
                                If SubNumCheck = 0 Then
                                    userSubject1(fInPicIndex) = ""
                                    userSubject1Num(fInPicIndex) = 0
                                Else
                                    Call findSubjectNumToText() 'מחלפת מהנתונים בבסיס הנתונים  של מס המקצוע למלל המקצוע
                                    userSubject1(fInPicIndex) = SubTextCheck
                                    userSubject1Num(fInPicIndex) = SubNumCheck
                                End If
                                SubNumCheck = ds.Tables("pictures").Rows(fCount).Item(20).ToString
                                If SubNumCheck = 0 Then
                                    userSubject2(fInPicIndex) = ""
                                    userSubject2Num(fInPicIndex) = 0
                                Else
                                    Call findSubjectNumToText() 'מחלפת מהנתונים בבסיס הנתונים  של מס המקצוע למלל המקצוע
                                    userSubject2(fInPicIndex) = SubTextCheck
                                    userSubject2Num(fInPicIndex) = SubNumCheck
                                End If
                                SubNumCheck = ds.Tables("pictures").Rows(fCount).Item(21).ToString
                                If SubNumCheck = 0 Then
                                    userSubject3(fInPicIndex) = ""
                                    userSubject3Num(fInPicIndex) = 0
                                Else
                                    Call findSubjectNumToText() 'מחלפת מהנתונים בבסיס הנתונים  של מס המקצוע למלל המקצוע
                                    userSubject3(fInPicIndex) = SubTextCheck
                                    userSubject3Num(fInPicIndex) = SubNumCheck
                                End If
                            Else 'when the pic is missig - file doesnt exists 
                                fIncheckExist += 1
                            End If
                        Next
                        Fam20MaxPic += fInCount 'MaxPicTemp מספר התמונות הכולל שקיימות ולא קיימות 
                    End If
                End If
            Next fIncheckNumber
            ProgressBar1.Value = 8

            fInCount = 0
            ds.Clear()
            ' Rows whose zogid equals m_StrFamId are appended after the members' rows, using the
            ' same slot arithmetic.
            sql = "SELECT * FROM tbl_pic where  zogid = " & m_StrFamId
            da = New OleDb.OleDbDataAdapter(sql, con)
            da.Fill(ds, "pictures")
            fIncheckExist = ds.Tables("pictures").Rows.Count

            For fCount = 0 To fIncheckExist - 1
                If System.IO.File.Exists(FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(fCount).Item(1).ToString) Then 'check if pic exists
                    fInCount += 1
                    fInPicIndex = Fam20MaxPic + fInCount
                    User20PicId(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(0).ToString
                    User20PicName(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(1).ToString
                    picsize(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(3).ToString
                    pictitle(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(8).ToString
                    picdescribe(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(9).ToString
                    defpic(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(7).ToString
                    If ds.Tables("pictures").Rows(fCount).Item(10).ToString = "11/11/1111" Then ' אם התאריך 1111 מחזיר ריק
                        picdate(fInPicIndex) = ""
                    Else
                        picdate(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(10).ToString
                    End If
                    picperiod(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(11).ToString
                    userage(fInPicIndex) = ds.Tables("pictures").Rows(fCount).Item(12).ToString
                    SubNumCheck = ds.Tables("pictures").Rows(fCount).Item(19).ToString
                    If SubNumCheck = 0 Then
                        userSubject1(fInPicIndex) = ""
                        userSubject1Num(fInPicIndex) = 0
                    Else
                        Call findSubjectNumToText() 'מחלפת מהנתונים בבסיס הנתונים  של מס המקצוע למלל המקצוע
                        userSubject1(fInPicIndex) = SubTextCheck
                        userSubject1Num(fInPicIndex) = SubNumCheck
                    End If
                    SubNumCheck = ds.Tables("pictures").Rows(fCount).Item(20).ToString
                    If SubNumCheck = 0 Then
                        userSubject2(fInPicIndex) = ""
                        userSubject2Num(fInPicIndex) = 0
                    Else
                        Call findSubjectNumToText() 'מחלפת מהנתונים בבסיס הנתונים  של מס המקצוע למלל המקצוע
                        userSubject2(fInPicIndex) = SubTextCheck
                        userSubject2Num(fInPicIndex) = SubNumCheck
                    End If
                    SubNumCheck = ds.Tables("pictures").Rows(fCount).Item(21).ToString
                    If SubNumCheck = 0 Then
                        userSubject3(fInPicIndex) = ""
                        userSubject3Num(fInPicIndex) = 0
                    Else
                        Call findSubjectNumToText() 'מחלפת מהנתונים בבסיס הנתונים  של מס המקצוע למלל המקצוע
                        userSubject3(fInPicIndex) = SubTextCheck
                        userSubject3Num(fInPicIndex) = SubNumCheck
                    End If
                Else 'when the pic is missig - file doesnt exists 
                    fIncheckExist += 1
                End If
            Next

            'end of load the pictures for the users as well as 

            Fam20MaxPic += fInCount 'MaxPicTemp מספר התמונות הכולל שקיימות ולא קיימות 
        End If

        ' Pages are counted only after every phase has added its pictures; for example, 29
        ' pictures give Ceiling(1.45) = 2.
        pic20SetMaxCount = Math.Ceiling(Fam20MaxPic / 20)
        If con.State = ConnectionState.Open Then
            If con.State = ConnectionState.Open Then con.Close()
        End If
        ProgressBar1.Value = 9

    End Sub

    ''' <summary>
    ''' Fills the three category boxes, each headed by an empty entry, for picture iPicNum. A
    ''' subject whose number matches any of the picture's three subject numbers fails the first test
    ''' and is left out of all three boxes. For example, with subjects 1 to 5 and the picture
    ''' holding 2, 4 and 0, every box gets "", 1, 3 and 5.
    ''' </summary>
    Private Sub LoadAddSubject()
        CmbCategory1.Items.Clear()
        CmbCategory2.Items.Clear()
        CmbCategory3.Items.Clear()
        CmbCategory1.Items.Add("")
        CmbCategory2.Items.Add("")
        CmbCategory3.Items.Add("")

        Dim CatCount As Integer
        For CatCount = 0 To maxSubject - 1
            If subjectNum(CatCount) = userSubject1Num(iPicNum) Or subjectNum(CatCount) = userSubject2Num(iPicNum) Or subjectNum(CatCount) = userSubject3Num(iPicNum) Then Continue For
            CmbCategory1.Items.Add(subjectText(CatCount))
            If subjectNum(CatCount) = userSubject2Num(iPicNum) Or subjectNum(CatCount) = userSubject3Num(iPicNum) Then Continue For
            CmbCategory2.Items.Add(subjectText(CatCount))
            If subjectNum(CatCount) = userSubject3Num(iPicNum) Then Continue For
            CmbCategory3.Items.Add(subjectText(CatCount))
        Next
    End Sub
    ''' <summary>
    ''' Applies the same filtering as LoadAddSubject but matches the texts in userSubject1 to
    ''' userSubject3 instead of the numbers. An empty slot text therefore excludes only a subject
    ''' whose own text is empty.
    ''' </summary>
    Private Sub ChangeAddSubject()
        CmbCategory1.Items.Clear()
        CmbCategory2.Items.Clear()
        CmbCategory3.Items.Clear()
        CmbCategory1.Items.Add("")
        CmbCategory2.Items.Add("")
        CmbCategory3.Items.Add("")

        Dim CatCount As Integer
        For CatCount = 0 To maxSubject - 1
            If subjectText(CatCount) = userSubject1(iPicNum) Or subjectText(CatCount) = userSubject2(iPicNum) Or subjectText(CatCount) = userSubject3(iPicNum) Then Continue For
            CmbCategory1.Items.Add(subjectText(CatCount))
            If subjectText(CatCount) = userSubject2(iPicNum) Or subjectText(CatCount) = userSubject3(iPicNum) Then Continue For
            CmbCategory2.Items.Add(subjectText(CatCount))
            If subjectText(CatCount) = userSubject3(iPicNum) Then Continue For
            CmbCategory3.Items.Add(subjectText(CatCount))
        Next
    End Sub
End Class
