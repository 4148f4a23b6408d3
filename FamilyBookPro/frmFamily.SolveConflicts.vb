' Lets the user settle, field by field, where two versions of a person's data differ, and then
' save the link. showConflict moves the shared index Unext through fields 1 to 21. It skips fields
' whose two candidates match and stops at the first one that differs, showing both values on
' RBtn1user and RBtn2user. A click on either button stores that value in the matching u_Str field
' and hands on to BtnConflictNext_Click1. When no differences remain, the panel turns into a save
' button, and NextOrSaveConflict writes the chosen values, passes one user id to DelUserLinked and
' repoints family entries to the other. All state moves through form-level fields instead of
' parameters, so the order of assignments before each call matters.
Imports System.Threading
Imports System.Drawing
Imports System.ComponentModel

Imports System.text.RegularExpressions

Partial Public Class frmFamily
   Inherits System.Windows.Forms.Form

#Region "declare globle var FORM"

   'These Variables Declare here and not in other FORMs
   'Because use in Diffrent Tabs in the FORM



#End Region


#Region "Solve Conflict in  Family"
   ''' <summary>
   ''' Element 1 and element 2 of each *Comp array are the two candidates for one field. Each call
   ''' resumes from the current Unext, and only this method and the caller advance it. The call ends
   ''' either with a differing pair on screen (through ExitHere) or with the panel in save mode.
   ''' </summary>
   Private Sub showConflict()
       While (1)
           ' Fields 1, 4, 5, 6, 7 and 13 never prompt. They take a value directly, or none for 5,
           ' and fall through to label 55. For field 1, candidate 1 wins unless it is empty: ""
           ' and "Dan" gives "Dan".
           If Unext = 1 Then 'Fname
               If UserBNameComp(1) <> "" Then
                   u_StrFName = UserBNameComp(1)
               Else
                   u_StrFName = UserBNameComp(2)
               End If
               u_StrMin = benbatComp(1)
           ElseIf Unext = 2 Then 'old/new Name
               ' GoTo 55 jumps to the line label 55 below the If block. Equal candidates,
               ' including two empty strings, are therefore skipped without showing anything.
               If userONameComp(1) = userONameComp(2) Then GoTo 55
               If aLang = "Heb" Then
                   lblSolveConflict.Text = "שם ישן"
               End If
               If aLang = "Eng" Then
                   lblSolveConflict.Text = "Old Name"
               End If
               ' The radio texts carry the candidate values to the click handlers, which read
               ' .Text back, so the text shown here is exactly what gets stored.
               RBtn1user.Text = userONameComp(1)
               RBtn2user.Text = userONameComp(2)
               GoTo ExitHere
           ElseIf Unext = 3 Then 'Mname
               If userMNameComp(1) = userMNameComp(2) Then GoTo 55
               If aLang = "Heb" Then
                   lblSolveConflict.Text = "שם אמצעי"
               End If
               If aLang = "Eng" Then
                   lblSolveConflict.Text = "Middel Name"
               End If
               RBtn1user.Text = userMNameComp(1)
               RBtn2user.Text = userMNameComp(2)
               GoTo ExitHere
           ElseIf Unext = 4 Then 'bfamname
               u_StrBfamName = userBFamComp(1)
               u_StrOfamName = userBFamComp(2)
           ElseIf Unext = 5 Then 'OfamName
           ElseIf Unext = 6 Then 'ima
               u_StrImaName = userimaComp(2)
           ElseIf Unext = 7 Then 'aba
               u_StrAbaName = userabaComp(2)
           ElseIf Unext = 8 Then 'Burn date
               If userDateComp(1) = userDateComp(2) Then GoTo 55
               If aLang = "Heb" Then
                   lblSolveConflict.Text = "תאריך לידה"
               End If
               If aLang = "Eng" Then
                   lblSolveConflict.Text = "Birth Date"
               End If

               ' Only one side can be empty here, because two empty values already matched above.
               ' The empty side is replaced by the mask pattern in the array itself, so a later
               ' pass over this field compares against the pattern instead of "".
               If userDateComp(1) = "" Then userDateComp(1) = "__/__/____"
               If userDateComp(2) = "" Then userDateComp(2) = "__/__/____"
               RBtn1user.Text = userDateComp(1)
               RBtn2user.Text = userDateComp(2)
               GoTo ExitHere
           ElseIf Unext = 9 Then 'Brit date
               If userBritDComp(1) = userBritDComp(2) Then GoTo 55
               If aLang = "Heb" Then
                   lblSolveConflict.Text = "תאריך ברית"
               End If
               If aLang = "Eng" Then
                   lblSolveConflict.Text = "Brit Date"
               End If

               If userBritDComp(1) = "" Then userBritDComp(1) = "__/__/____"
               If userBritDComp(2) = "" Then userBritDComp(2) = "__/__/____"
               RBtn1user.Text = userBritDComp(1)
               RBtn2user.Text = userBritDComp(2)
               GoTo ExitHere
           ElseIf Unext = 10 Then 'Bar Date
               If userbarDComp(1) = userbarDComp(2) Then GoTo 55
               If aLang = "Heb" Then
                   lblSolveConflict.Text = "תאריך בר"
               End If
               If aLang = "Eng" Then
                   lblSolveConflict.Text = "Bar Date"
               End If

               If userbarDComp(1) = "" Then userbarDComp(1) = "__/__/____"
               If userbarDComp(2) = "" Then userbarDComp(2) = "__/__/____"
               RBtn1user.Text = userbarDComp(1)
               RBtn2user.Text = userbarDComp(2)
               GoTo ExitHere

           ElseIf Unext = 11 Then 'End date
               If userEdateComp(1) = userEdateComp(2) Then GoTo 55
               If aLang = "Heb" Then
                   lblSolveConflict.Text = "תאריך סיום"
               End If
               If aLang = "Eng" Then
                   lblSolveConflict.Text = "End Date"
               End If

               If userEdateComp(1) = "" Then userEdateComp(1) = "__/__/____"
               If userEdateComp(2) = "" Then userEdateComp(2) = "__/__/____"
               RBtn1user.Text = userEdateComp(1)
               RBtn2user.Text = userEdateComp(2)
               GoTo ExitHere

           ElseIf Unext = 12 Then 'end date Heb
               If userEdateHebComp(1) = userEdateHebComp(2) Then GoTo 55

               If aLang = "Heb" Then
                   lblSolveConflict.Text = "תאריך סיום עברי"
               End If
               If aLang = "Eng" Then
                   lblSolveConflict.Text = "Hebrew End Date"
               End If

               RBtn1user.Text = userEdateHebComp(1)
               RBtn2user.Text = userEdateHebComp(2)
               GoTo ExitHere
           ElseIf Unext = 13 Then 'Min (benbat)
               u_StrMin = benbatComp(1)
           ElseIf Unext = 14 Then 'Burn date Heb
               If userBurndateHebComp(1) = userBurndateHebComp(2) Then GoTo 55

               If aLang = "Heb" Then
                   lblSolveConflict.Text = "ת. לידה עברי"
               End If
               If aLang = "Eng" Then
                   lblSolveConflict.Text = "Hebrew Birth Date"
               End If

               RBtn1user.Text = userBurndateHebComp(1)
               RBtn2user.Text = userBurndateHebComp(2)
               GoTo ExitHere
           ElseIf Unext = 15 Then 'Info1
               If userInfo1Comp(1) = userInfo1Comp(2) Then GoTo 55

               If aLang = "Heb" Then
                   lblSolveConflict.Text = "מידע 1"
               End If
               If aLang = "Eng" Then
                   lblSolveConflict.Text = "Info 1"
               End If

               RBtn1user.Text = userInfo1Comp(1)
               RBtn2user.Text = userInfo1Comp(2)
               GoTo ExitHere
           ElseIf Unext = 16 Then
               ' Fields 16 to 19 set no caption, so lblSolveConflict keeps the text of the last
               ' field that set one.
               If str1Comp(1) = str1Comp(2) Then GoTo 55
               RBtn1user.Text = str1Comp(1)
               RBtn2user.Text = str1Comp(2)
               GoTo ExitHere
           ElseIf Unext = 17 Then
               If str2Comp(1) = str2Comp(2) Then GoTo 55
               RBtn1user.Text = str2Comp(1)
               RBtn2user.Text = str2Comp(2)
               GoTo ExitHere
           ElseIf Unext = 18 Then
               If str3Comp(1) = str3Comp(2) Then GoTo 55
               RBtn1user.Text = str3Comp(1)
               RBtn2user.Text = str3Comp(2)
               GoTo ExitHere
           ElseIf Unext = 19 Then
               If var4Comp(1) = var4Comp(2) Then GoTo 55
               RBtn1user.Text = var4Comp(1)
               RBtn2user.Text = var4Comp(2)
               GoTo ExitHere
           ElseIf Unext = 20 Then 'Info2
               If userInfo2Comp(1) = userInfo2Comp(2) Then GoTo 55

               If aLang = "Heb" Then
                   lblSolveConflict.Text = "מידע 2"
               End If
               If aLang = "Eng" Then
                   lblSolveConflict.Text = "Info 2"
               End If

               RBtn1user.Text = userInfo2Comp(1)
               RBtn2user.Text = userInfo2Comp(2)
               GoTo ExitHere
           ElseIf Unext = 21 Then '3 inf
               If userInfo3Comp(1) = userInfo3Comp(2) Then GoTo 55

               If aLang = "Heb" Then
                   lblSolveConflict.Text = "מידע 3"
               End If
               If aLang = "Eng" Then
                   lblSolveConflict.Text = "Info 3"
               End If

               RBtn1user.Text = userInfo3Comp(1)
               RBtn2user.Text = userInfo3Comp(2)
               GoTo ExitHere
           End If
55:
           ' Once Unext reaches 21, both branches end the loop whatever RBtn1user's visibility,
           ' and control goes on to save mode.
           If Unext >= 21 And RBtn1user.Visible = False Then
               Exit While
           ElseIf Unext >= 21 Then
               Exit While
           Else
               ' With UnextCheck set, the call stops after one skipped field, without advancing
               ' Unext and without showing a pair. The flag is cleared so the next call walks on
               ' normally.
               If UnextCheck = True Then
                   UnextCheck = False
                   Exit Sub
               End If
               Unext = Unext + 1

           End If
       End While
       ' Save mode. An aLang value other than "Heb" or "Eng" leaves these three captions as they
       ' were.
       If aLang = "Heb" Then
           BtnConflictNext.Text = "שמור קישור"
           lblSolveConflict.Text = "לחץ לשמירת הקישור"
           lblSolveConflictPress.Text = "התמונות יאוחדו"
       End If
       If aLang = "Eng" Then
           BtnConflictNext.Text = "Save Link"
           lblSolveConflict.Text = "Click to Save Link"
           lblSolveConflictPress.Text = "Pictures Set"
       End If
       BtnConflictNext.Visible = True
       ' findIfPicExist gets the icon path through findIfPicExistStr, and the path is read back
       ' from the same field. Backslashes are turned into the platform separator before
       ' Image.FromFile, which throws if the file is missing.
       findIfPicExistStr = FBIconPath & "\" & "FB_Save.png"
       findIfPicExist()
       BtnConflictNext.BackgroundImage = Image.FromFile(findIfPicExistStr.Replace("\", IO.Path.DirectorySeparatorChar))
       RBtn1user.Visible = False
       RBtn2user.Visible = False
       BtnConflictNext.Enabled = True
       BtnConflictPrevies.Enabled = True
       Exit Sub
' Both radios start unchecked for the new pair. USolvedStr(Unext) records the field index as text,
' for example "8" for the birth date.
ExitHere:
       RBtn1user.Checked = False
       RBtn2user.Checked = False
       USolvedStr(Unext) = CStr(Unext)
   End Sub
#Region "Next previous Solve Conflict"
   Private Sub BtnConflictNext_Click(sender As System.Object, e As System.EventArgs)

   End Sub
   ''' <summary>
   ''' Writes the resolved values for the slot FamUserNumEdit and settles which user id survives.
   ''' Slots above 20 first update name and sex through updateUserNameAndMin. After DelUserLinked,
   ''' the family records are repointed, the sons' family is updated and the picture is set again.
   ''' </summary>
   Private Sub NextOrSaveConflict()
       Dim iNum As Integer
       ' Chooses u_StrUserId for updateUserNameAndMin. Slots 21 and 22 use m_StrUsersId(iCheck),
       ' 23 uses m_StrUsersId(21) and 24 uses m_StrUsersId(22). Any higher slot leaves u_StrUserId
       ' as it was.
       If FamUserNumEdit > 20 Then 'name and min
           If FamUserNumEdit < 23 Then
               u_StrUserId = m_StrUsersId(iCheck)
           End If
           If FamUserNumEdit > 22 Then
               If FamUserNumEdit = 23 Then
                   iNum = 21
                   u_StrUserId = m_StrUsersId(21)
               End If
               If FamUserNumEdit = 24 Then
                   iNum = 22
                   u_StrUserId = m_StrUsersId(22)
               End If
           End If
           updateUserNameAndMin()
       End If
       ' u_StrUserId is reset so SetPictoOneUser works on the edited user, whatever the block
       ' above set.
       u_StrUserId = FamUserIdEdit
       SetPictoOneUser()
       Dim UserId_i As Integer
       Dim UserId As Integer
       ' UserId is the id handed to DelUserLinked, and UserId_i the id the family entries point
       ' to afterwards.
       If FamUserNumEdit < 21 Then
           ' Three ranges apply. Below 21, keep FamUserIdEdit and pass m_StrUserId. For 21 to 22,
           ' keep m_StrUsersId(iCheck) and pass FamUserIdEdit. From 23 on, keep FamUserIdEdit and
           ' pass GarosLinkedUserId. Only the first range runs updateUserInfo.
           updateUserInfo()
           UserId_i = FamUserIdEdit
           UserId = m_StrUserId
       ElseIf FamUserNumEdit > 20 And FamUserNumEdit < 23 Then
           UserId_i = m_StrUsersId(iCheck)
           UserId = FamUserIdEdit
       Else
           UserId_i = FamUserIdEdit
           UserId = GarosLinkedUserId
       End If
       ' DelUserLinked reads its id from u_StrUserId, so this assignment must come right before
       ' the call.
       u_StrUserId = UserId
       DelUserLinked()
       If FamUserNumEdit < 21 Then
           m_StrUserId = UserId_i
           ' m_StrUserId, m_StrFamId, f_StrUserNum and f_StrUserId are the inputs of the two
           ' SetUserIdAfterDelLinkedUser calls, so each must be set before its call.
           m_StrFamId = loadedFamId
           SetUserIdAfterDelLinkedUser() 'update user in family that tree created order by userNumInFamily for creatTree
           f_StrUserNum = FamUserNumEdit
           f_StrUserId = UserId_i
           SetUserIdAfterDelLinkedUserByUserId() 'update user in family that tree created order by userNumInFamily for creatTree

       Else
           m_StrUserId = UserId_i
           m_StrFamId = S_StrFamId
           SetUserIdAfterDelLinkedUser() 'update user in family that tree created order by userNumInFamily for creatTree
           ' An iCheck of 0 maps to slot 21. For example, FamUserNumEdit 23 with iCheck 0 gives
           ' f_StrUserNum 21, and with iCheck 22 gives 22.
           If iCheck = 0 Then
               f_StrUserNum = 21
           Else
               f_StrUserNum = iCheck
           End If
           f_StrUserId = UserId_i
           ' The first call got the old S_StrFamId through m_StrFamId. S_StrFamId becomes
           ' loadedFamId before the second call and stays changed after this method returns.
           S_StrFamId = loadedFamId
           SetUserIdAfterDelLinkedUserByUserId() 'update user in family that tree created order by userNumInFamily for creatTree

       End If
       'update son family
       updateFamilyGaros()
       ' The two ids are set again so that SetPictoOneUser runs on the kept id held in
       ' u_StrUserId.
       m_StrUserId = UserId
       u_StrUserId = UserId_i
       SetPictoOneUser()
   End Sub
   Private Sub tlpAddOrRemoveLinkSolveConflict_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs)

   End Sub
   Private Sub BtnConflictPrevies_Click(sender As System.Object, e As System.EventArgs)


   End Sub
#End Region
#Region "rbtn Solve Conflict Checked"

   Private Sub RBtn2user_CheckedChanged(sender As System.Object, e As System.EventArgs)
   End Sub

   ''' <summary>
   ''' Stores RBtn2user's text in the field chosen by Unext, marks the field solved and hands on to
   ''' BtnConflictNext_Click1 with the same sender and arguments. Fields 8 to 11 go through CDate
   ''' and fields 13 and 19 through CInt, which raise InvalidCastException when the text does not
   ''' parse.
   ''' </summary>
   Private Sub RBtn2user_Click(sender As System.Object, e As System.EventArgs) Handles RBtn2user.Click
       If Unext = 1 Then
           u_StrFName = RBtn2user.Text
       End If
       If Unext = 2 Then
           u_StrOName = RBtn2user.Text
       End If
       If Unext = 3 Then
           u_StrMName = RBtn2user.Text
       End If
       If Unext = 4 Then
           u_StrBfamName = RBtn2user.Text
       End If
       If Unext = 5 Then
           u_StrOfamName = RBtn2user.Text
       End If
       If Unext = 6 Then
           u_StrImaName = RBtn2user.Text
       End If
       If Unext = 7 Then
           u_StrAbaName = RBtn2user.Text
       End If
       If Unext = 8 Then
           u_StrBurnD = CDate(RBtn2user.Text)
       End If
       If Unext = 9 Then
           u_StrBritD = CDate(RBtn2user.Text)
       End If
       If Unext = 10 Then
           u_StrBarD = CDate(RBtn2user.Text)
       End If
       If Unext = 11 Then
           u_StrEend = CDate(RBtn2user.Text)
       End If
       If Unext = 12 Then
           u_StrEndHebD = RBtn2user.Text
       End If
       If Unext = 13 Then
           u_StrMin = CInt(RBtn2user.Text)
       End If
       If Unext = 14 Then
           u_StrBurnHebD = RBtn2user.Text
       End If
       If Unext = 15 Then
           u_strUserInfo1 = RBtn2user.Text
       End If
       If Unext = 16 Then
           ' Fields 16, 17 and 18 were compared from str1Comp, str2Comp and str3Comp in
           ' showConflict and land in u_StrAddress, u_StrPhone and u_StrEmail. Field 19 came from
           ' var4Comp and lands in u_StrUserDied.
           u_StrAddress = RBtn2user.Text
       End If
       If Unext = 17 Then
           u_StrPhone = RBtn2user.Text
       End If
       If Unext = 18 Then
           u_StrEmail = RBtn2user.Text
       End If
       If Unext = 19 Then
           u_StrUserDied = CInt(RBtn2user.Text)
       End If
       If Unext = 20 Then
           u_strUserInfo2 = RBtn2user.Text
       End If
       If Unext = 21 Then
           u_strUserInfo3 = RBtn2user.Text
       End If
       ' UnextSolved keeps the last field picked, and USolvedStr(Unext) marks it, matching the
       ' mark ExitHere set when the pair was shown.
       UnextSolved = Unext
       USolvedStr(Unext) = CStr(Unext)
       BtnConflictNext_Click1(sender, e)

   End Sub
   Private Sub RBtn1user_CheckedChanged(sender As System.Object, e As System.EventArgs)
   End Sub
   ''' <summary>
   ''' Mirrors RBtn2user_Click field for field, reading RBtn1user.Text instead. The two handlers
   ''' must keep the same Unext-to-field mapping.
   ''' </summary>
   Private Sub RBtn1user_Click(sender As System.Object, e As System.EventArgs) Handles RBtn1user.Click
       If Unext = 1 Then
           u_StrFName = RBtn1user.Text
       End If
       If Unext = 2 Then
           u_StrOName = RBtn1user.Text
       End If
       If Unext = 3 Then
           u_StrMName = RBtn1user.Text
       End If
       If Unext = 4 Then
           u_StrBfamName = RBtn1user.Text
       End If
       If Unext = 5 Then
           u_StrOfamName = RBtn1user.Text
       End If
       If Unext = 6 Then
           u_StrImaName = RBtn1user.Text
       End If
       If Unext = 7 Then
           u_StrAbaName = RBtn1user.Text
       End If
       If Unext = 8 Then
           u_StrBurnD = CDate(RBtn1user.Text)
       End If
       If Unext = 9 Then
           u_StrBritD = CDate(RBtn1user.Text)
       End If
       If Unext = 10 Then
           u_StrBarD = CDate(RBtn1user.Text)
       End If
       If Unext = 11 Then
           u_StrEend = CDate(RBtn1user.Text)
       End If
       If Unext = 12 Then
           u_StrEndHebD = RBtn1user.Text
       End If
       If Unext = 13 Then
           u_StrMin = CInt(RBtn1user.Text)
       End If
       If Unext = 14 Then
           u_StrBurnHebD = RBtn1user.Text
       End If
       If Unext = 15 Then
           u_strUserInfo1 = RBtn1user.Text
       End If
       If Unext = 16 Then
           u_StrAddress = RBtn1user.Text
       End If
       If Unext = 17 Then
           u_StrPhone = RBtn1user.Text
       End If
       If Unext = 18 Then
           u_StrEmail = RBtn1user.Text
       End If
       If Unext = 19 Then
           u_StrUserDied = CInt(RBtn1user.Text)
       End If
       If Unext = 20 Then
           u_strUserInfo2 = RBtn1user.Text
       End If
       If Unext = 21 Then
           u_strUserInfo3 = RBtn1user.Text
       End If
       UnextSolved = Unext
       USolvedStr(Unext) = CStr(Unext)
       BtnConflictNext_Click1(sender, e)

   End Sub
   Private Sub lbl1famUp_Click(sender As System.Object, e As System.EventArgs)

   End Sub
   Private Sub tlpAddOrRemoveLinkSolveConflictTop_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs)

   End Sub
   Private Sub BtnConflictNext_MouseLeave(sender As System.Object, e As System.EventArgs)

   End Sub
   Private Sub BtnConflictNext_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)

   End Sub
   Private Sub BtnConflictPrevies_MouseLeave(sender As System.Object, e As System.EventArgs)
   End Sub
   Private Sub BtnConflictPrevies_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)
   End Sub

   Private Sub lblSolveConflicts_Click(sender As System.Object, e As System.EventArgs)

   End Sub

   Private Sub lbl1userUp_Click(sender As System.Object, e As System.EventArgs)

   End Sub


   Private Sub lblSolveConflictPress_Click(sender As System.Object, e As System.EventArgs)

   End Sub


   ''' <summary>
   ''' Each tick advances snia. Ticks 1 to 8 alternate yellow and light sky blue, tick 9 keeps the
   ''' last colour, and tick 10 hides PnlError and stops Timer1.
   ''' </summary>
   Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

       'This TIMER flashes the error panel
       snia = snia + 1

       ' The reset runs before the colour checks, so tick 10 sets no colour, and snia starts at 0
       ' when Timer1 is enabled again.
       If snia >= 10 Then 'there are no more messages to give the user so we can stop the timer...
           snia = 0
           Timer1.Enabled = False
           PnlError.Visible = False
       End If

       If snia = 1 Then
           PnlError.BackColor = Color.Yellow
       End If

       If snia = 2 Then
           PnlError.BackColor = Color.LightSkyBlue
       End If

       If snia = 3 Then
           PnlError.BackColor = Color.Yellow
       End If

       If snia = 4 Then
           PnlError.BackColor = Color.LightSkyBlue
       End If

       If snia = 5 Then
           PnlError.BackColor = Color.Yellow
       End If

       If snia = 6 Then
           PnlError.BackColor = Color.LightSkyBlue
       End If

       If snia = 7 Then
           PnlError.BackColor = Color.Yellow
       End If

       If snia = 8 Then
           PnlError.BackColor = Color.LightSkyBlue
       End If

   End Sub
   Private Sub lblSolveConflict_Click(sender As System.Object, e As System.EventArgs)

   End Sub


   Private Sub LblParentNameIs_Click(sender As System.Object, e As System.EventArgs)

   End Sub

   Private Sub lblFatherName_Click(sender As System.Object, e As System.EventArgs)

   End Sub


   ''' <summary>
   ''' Both parent-option handlers run CheckTreeTxtFileds again and hide BtnMoreSettings after every
   ''' change.
   ''' </summary>
   Private Sub lblOneParentFather_CheckedChanged(sender As System.Object, e As System.EventArgs)


       CheckTreeTxtFileds()
       BtnMoreSettings.Visible = False
   End Sub

   Private Sub lblOneParentMother_CheckedChanged(sender As System.Object, e As System.EventArgs)


       CheckTreeTxtFileds()
       BtnMoreSettings.Visible = False
   End Sub

   Private Sub TableLayoutPanel5_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs)

   End Sub

   Private Sub chkOneFather_CheckedChanged(sender As System.Object, e As System.EventArgs)

   End Sub

   Private Sub chkOneMother_CheckedChanged(sender As System.Object, e As System.EventArgs)

   End Sub


   Private Sub chkOneMother_CheckedChanged_1(sender As System.Object, e As System.EventArgs)

   End Sub

   Private Sub chkOneMother_Click(sender As System.Object, e As System.EventArgs)

   End Sub
   Private Sub chkOneFather_CheckedChanged_1(sender As System.Object, e As System.EventArgs)

   End Sub

   Private Sub chkOneFather_Click(sender As System.Object, e As System.EventArgs)

   End Sub

   Private Sub PicBiger_Click(sender As System.Object, e As System.EventArgs) Handles PicBiger.Click

   End Sub

   Private Sub lblError_Click(sender As System.Object, e As System.EventArgs) Handles lblError.Click


   End Sub


   Private Sub PicIma_Click(sender As System.Object, e As System.EventArgs)

   End Sub

   Private Sub PicIma_MouseLeave(sender As System.Object, e As System.EventArgs)
       ' Leaving either parent picture hides the enlarged PicBiger.
       PicBiger.Visible = False
   End Sub

   Private Sub PicIma_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)

   End Sub

   Private Sub PicAba_Click(sender As System.Object, e As System.EventArgs)

   End Sub

   Private Sub PicAba_MouseLeave(sender As System.Object, e As System.EventArgs)
       PicBiger.Visible = False
   End Sub

   Private Sub PicAba_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)

   End Sub


   ''' <summary>
   ''' Checks txtFatherDate and keeps the first digit of m_StrUsersDateLong(21) in step with how
   ''' much of the date was given. A full valid date gives 8, day "00" gives 6, and day and month
   ''' both "00" give 4. Any other invalid text sets lblDateSyntaxOk False.
   ''' </summary>
   Private Sub txtFatherDate_Validating(sender As Object, e As CancelEventArgs)

       Dim txtDay As String
       Dim txtMonth As String
       Dim tempTxt As MaskedTextBox = DirectCast(sender, MaskedTextBox)

       ' Characters 1–2 and 4–5 are the day and month of the dd/mm/yyyy mask. For "00/05/2000",
       ' txtDay is "00" and txtMonth is "05".
       txtDay = Mid(txtFatherDate.Text, 1, 2)
       txtMonth = Mid(txtFatherDate.Text, 4, 2)

       If IsDate(txtFatherDate.Text) = False Or txtFatherDate.MaskFull = False Then


           If txtDay = "00" And txtMonth = "00" Then
               If m_StrUsersDateLong(21) = "0" Then
                   m_StrUsersDateLong(21) = "4000"
               Else
                   ' Mid(s, 2, 3) keeps characters 2 to 4, so "8123" becomes "4123". A stored "0"
                   ' has no such characters and becomes "4000".
                   m_StrUsersDateLong(21) = "4" & Mid(m_StrUsersDateLong(21), 2, 3)
               End If
               lblDateSyntaxOk = True
           ElseIf txtDay = "00" Then
               If m_StrUsersDateLong(21) = "0" Then
                   m_StrUsersDateLong(21) = "6000"
               Else
                   m_StrUsersDateLong(21) = "6" & Mid(m_StrUsersDateLong(21), 2, 3)
               End If
               lblDateSyntaxOk = True
           ElseIf txtFatherDate.Text <> "  /  /" Then 'delete date
               lblDateSyntaxOk = False
               Exit Sub
           End If
       End If

       If IsDate(txtFatherDate.Text) = True Then
           ' The text "11/11/1111" skips this block, leaving m_StrUsersDateLong(21) and
           ' lblDateSyntaxOk unchanged.
           If txtFatherDate.Text <> "11/11/1111" Then

               ' DateCulture takes its input from DateCultureStr, so the text is copied there
               ' before the call.
               DateCultureStr = txtFatherDate.Text
               DateCulture()
               lblDateSyntaxOk = True

               If m_StrUsersDateLong(21) = "0" Then
                   m_StrUsersDateLong(21) = "8000"
               Else
                   m_StrUsersDateLong(21) = "8" & Mid(m_StrUsersDateLong(21), 2, 3)
               End If
           End If


       End If

   End Sub

   '/////////////////////End Tabl logic + next button////////////////////////////////////

#End Region

#End Region


End Class '  frmFamily
