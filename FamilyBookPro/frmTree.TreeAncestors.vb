Imports OleDb

Partial Public Class frmTree
    Inherits Form

    'cahcePs is when we will check if the FamID is already exist in FamID_PS Array 
    'cahcePsMaxfam is the Number of FamID that We put in FamID_PS Array, OR the Max Row we have in it
    'cahcePsMaxUser is the Number of UserID that We put in UserID_PS Array, OR the Max Row we have in it
    'cahcePsFamid() to give the FamID_PS Array dim [1 TO (cahcePsMaxfam)]
    'cahcePsUserid() to give the UserID_PS Array dim [1 TO (UserID_PS), 1]
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    'cahcePsFamidAbaTemp is when we have FamID and we want to save it temply but in another Var to Found if it have PS
    'cahcePsFamidImaTemp is when we have FamID and we want to save it temply but in another Var to Found if it have PS
    'cahcePsFamidFatherTemp is when we transfer FamIDAba or FamIDIma From Aba and Ima to make it same as other
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

    'e check if he Devorse and showing it FamIDAba and FamIDIma

    ''' <summary>
    ''' For the user at offset DoUserMinus, this finds the family where that user has role
    ''' ParentNum. CheckPPSFamGaros may swap it for a linked family. The column 4 family of the
    ''' matching row is then appended. A zero user appends a zero family and skips the second pass.
    ''' </summary>
    Private Sub FoundParentsFam()  'This Sub is for find the childfamily is the father	
        'he by this Ps I will get the Fam that have the childs
        Dim i, Cahce As Integer

        '//////////////////////////////////////////
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ' ds is shared by every scan, and Fill adds to rows already in the table. Clearing first
        ' keeps each row from being seen twice.
        ds.Clear()
        ' Columns are read by position, so the column order of tbl_child_fam must stay as the code
        ' expects: 1 family id, 2 user id, 3 role code, 4 linked family id.
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count

        For i = 0 To MaxRows - 1
            If cahcePsUserid(cahcePsMaxUser - DoUserMinus, 0) = 0 Then
                cahcePsMaxfam = cahcePsMaxfam + 1
                cahcePsFamid(cahcePsMaxfam) = 0
                GoTo lendIt
            End If

            If cahcePsUserid(cahcePsMaxUser - DoUserMinus, 0) = ds.Tables("childfamily").Rows(i).Item(2) And _
            ds.Tables("childfamily").Rows(i).Item(3) = ParentNum Then

                If ParentNum = 22 Then
                    cahcePsFamidImaTemp = ds.Tables("childfamily").Rows(i).Item(1)
                End If
                If ParentNum = 21 Then
                    cahcePsFamidAbaTemp = ds.Tables("childfamily").Rows(i).Item(1)
                End If

                'HERE (I will check if the Aba or Ima Have Family By the FamIDAba Or FamIDIma)
                'I will check if he Have FamID it change his Val to be FamID of FamIDAba or FamIDIma
                'If he dont and cahcePsFamidAbaTemp= Any Val it check for PS with value

                '////////////////////////////////////////////////////
                CheckPPSFamGaros()
                '////////////////////////////////////////////////////

                If (ParentNum = 22 And cahcePsFamidImaTemp <> 0) Or (ParentNum = 21 And cahcePsFamidAbaTemp <> 0) Then
                    ' CheckPPSFamGaros has just reloaded the shared con, ds and MaxRows from
                    ' tbl_fam. That is why the second pass below loads tbl_child_fam again instead
                    ' of reusing these rows.
                    Exit For
                End If

            End If
        Next

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        '/////////////////////////////////////////////////////////////////////

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count

        For i = 0 To MaxRows - 1
            If cahcePsUserid(cahcePsMaxUser - DoUserMinus, 0) = 0 Then
                cahcePsMaxfam = cahcePsMaxfam + 1
                cahcePsFamid(cahcePsMaxfam) = 0
                Exit For
            End If

            ' The temps are not reset in this method, so a value left by an earlier call can still
            ' choose which family must match here.
            If ParentNum = 22 And cahcePsFamidImaTemp <> 0 Then
                cahcePsFamidFatherTemp = cahcePsFamidImaTemp
            End If

            If ParentNum = 21 And cahcePsFamidAbaTemp <> 0 Then
                cahcePsFamidFatherTemp = cahcePsFamidAbaTemp
            End If

            If cahcePsFamidFatherTemp <> 0 Then
                If cahcePsUserid(cahcePsMaxUser - DoUserMinus, 0) = ds.Tables("childfamily").Rows(i).Item(2) And _
                ds.Tables("childfamily").Rows(i).Item(3) = ParentNum And ds.Tables("childfamily").Rows(i).Item(1) = cahcePsFamidFatherTemp Then

                    CheckForFam = CheckForFam + 1
                    cahcePsMaxfam = cahcePsMaxfam + 1

                    ' A zero in column 4 is stored as a zero entry and the scan continues, so
                    ' later rows can still append.
                    If ds.Tables("childfamily").Rows(i).Item(4) = 0 Then
                        cahcePsFamid(cahcePsMaxfam) = 0
                    Else
                        ' A family that is already listed is not stored again, and the scan moves
                        ' on to the next row.
                        For Cahce = 1 To cahcePsMaxfam
                            If cahcePsFamid(Cahce) = ds.Tables("childfamily").Rows(i).Item(4) Then
                                GoTo lendit1
                            End If
                        Next

                        cahcePsFamid(cahcePsMaxfam) = ds.Tables("childfamily").Rows(i).Item(4)
                        Exit For
                    End If

                End If
            Else
                'What if cahcePsFamidFatherTemp Have Val Mean FamIDAba or FamIDIma have Val
                'So We can use FamID like FamID here
                If cahcePsUserid(cahcePsMaxUser - DoUserMinus, 0) = ds.Tables("childfamily").Rows(i).Item(2) And _
                ds.Tables("childfamily").Rows(i).Item(3) = ParentNum Then

                    CheckForFam = CheckForFam + 1
                    cahcePsMaxfam = cahcePsMaxfam + 1

                    If ds.Tables("childfamily").Rows(i).Item(4) = 0 Then
                        cahcePsFamid(cahcePsMaxfam) = 0
                    Else
                        For Cahce = 1 To cahcePsMaxfam
                            If cahcePsFamid(Cahce) = ds.Tables("childfamily").Rows(i).Item(4) Then
                                GoTo lendit1
                            End If
                        Next

                        cahcePsFamid(cahcePsMaxfam) = ds.Tables("childfamily").Rows(i).Item(4)
                        Exit For
                    End If

                End If
            End If
lendit1:
        Next

lendIt:
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub
    ''' <summary>
    ''' For the tbl_fam row whose column 0 equals a temp, a non-zero column 9 replaces the 21 temp
    ''' and a non-zero column 10 replaces the 22 temp. Rows are visited once in table order, so a
    ''' chain is only followed forward. For example, temp 5 becomes 8 from row 5, and 8 is followed
    ''' again only if row 8 comes after row 5. A zero in the column keeps the current value.
    ''' </summary>
    Private Sub CheckPPSFamGaros()
        Dim i As Integer

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "family")
        MaxRows = ds.Tables("family").Rows.Count

        For i = 0 To MaxRows - 1
            'check if he have FATHER "Aba man" he go to and change his Val to be the FamID for the Garos				
            If cahcePsFamidAbaTemp = ds.Tables("family").Rows(i).Item(0) Then
                If ds.Tables("family").Rows(i).Item(9) <> 0 Then
                    cahcePsFamidAbaTemp = ds.Tables("family").Rows(i).Item(9)
                End If
            End If
            'check if he have MOTHER "Ima woman" and change his Val to be the FamID for the Garos
            If cahcePsFamidImaTemp = ds.Tables("family").Rows(i).Item(0) Then
                If ds.Tables("family").Rows(i).Item(10) <> 0 Then
                    cahcePsFamidImaTemp = ds.Tables("family").Rows(i).Item(10)
                End If
            End If
        Next
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub
    ''' <summary>
    ''' This appends the family in which the user at offset DoUserMinus is a child (code below 21),
    ''' using only the first such row. A zero user appends a zero family. ParentNum is not read
    ''' here.
    ''' </summary>
    Private Sub FoundParentsFamFirstGarosFam()  'This Sub is for find the childfamily is the father	even they ware in the grandmother 
        'he by this Ps I will get the Fam that have the childs
        Dim i, Cahce As Integer

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count

        For i = 0 To MaxRows - 1
            If cahcePsUserid(cahcePsMaxUser - DoUserMinus, 0) = 0 Then
                cahcePsMaxfam = cahcePsMaxfam + 1
                cahcePsFamid(cahcePsMaxfam) = 0
                Exit For
            End If

            If cahcePsUserid(cahcePsMaxUser - DoUserMinus, 0) = ds.Tables("childfamily").Rows(i).Item(2) And _
             ds.Tables("childfamily").Rows(i).Item(3) < 21 Then

                'Hhere I help him to get the FamID_PS if he dont get it
                ' he check if the User have Baba or mother but he was child_fam In his mother he will get the FamID where he was
                Check4G = True

                CheckForFam = CheckForFam + 1
                cahcePsMaxfam = cahcePsMaxfam + 1

                For Cahce = 1 To cahcePsMaxfam
                    If cahcePsFamid(Cahce) = ds.Tables("childfamily").Rows(i).Item(1) Then
                        GoTo lendit1
                    End If
                Next

                cahcePsFamid(cahcePsMaxfam) = ds.Tables("childfamily").Rows(i).Item(1)

                If Check4G = False Then
                    Exit For
                Else
                    ' Can4G is raised only for a non-zero family and is not cleared in this
                    ' method.
                    If ds.Tables("childfamily").Rows(i).Item(1) <> 0 Then
                        Can4G = True
                    End If
                    Exit For
                End If

            End If
lendit1:
        Next

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub
    ''' <summary>
    ''' For the family at offset DoFamMinus, this appends the first user with role ParentNum who is
    ''' not listed yet. A zero family appends a zero user.
    ''' </summary>
    Private Sub FoundParentInFam()  'This Sub is for find the childfamily is the father	ShowPs
        'he by this Ps I will get the Fam that have the childs
        Dim i, Cahce As Integer

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count

        For i = 0 To MaxRows - 1
            If cahcePsFamid(cahcePsMaxfam - DoFamMinus) = 0 Then
                cahcePsMaxUser = cahcePsMaxUser + 1
                cahcePsUserid(cahcePsMaxUser, 0) = 0
                Exit For
            End If

            If cahcePsFamid(cahcePsMaxfam - DoFamMinus) = ds.Tables("childfamily").Rows(i).Item(1) And _
            ds.Tables("childfamily").Rows(i).Item(3) = ParentNum Then
                ' CheckForUser counts every matching row, including rows then skipped as
                ' duplicates.
                CheckForUser = CheckForUser + 1

                For Cahce = 1 To cahcePsMaxUser
                    If cahcePsUserid(Cahce, 0) = ds.Tables("childfamily").Rows(i).Item(2) Then
                        GoTo lendit1
                    End If
                Next

                cahcePsMaxUser = cahcePsMaxUser + 1
                cahcePsUserid(cahcePsMaxUser, 0) = ds.Tables("childfamily").Rows(i).Item(2)
                Exit For
            End If
lendit1:
        Next

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
    End Sub

    ''' <summary>
    ''' This sets setPPs from IsParent and HasParents, fills cahcePsFamid and cahcePsUserid with the
    ''' families and users to draw, then loads the tree pictures.
    ''' </summary>
    Private Sub checkFamAndUserToAddToTree()
        'he is by this PS I will found 
        'IsParent is if he is have kid or not
        'HasParents is if his kid father and mather was Gared or not
        '////////////////////////////////////////////////
        '////////////////////////////////////////////////
        Dim i, Cahce As Integer

        ' Only these three are reset here. The arrays, their counts, Can4G and the temps carry
        ' over from earlier calls.
        Check4G = False
        IsParent = False ' is for make sure if he is parent not
        HasParents = False ' Is for make sure if he have or have not parents

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count

        For i = 0 To MaxRows - 1
            If pp_StrUserId = ds.Tables("childfamily").Rows(i).Item(2) Then
                ' Codes above 20 mark a parent row (21 and 22 are the two parent roles), and lower
                ' codes mark a child row.
                If ds.Tables("childfamily").Rows(i).Item(3) > 20 Then
                    IsParent = True
                    pp_StrUserIsParentIdFam = ds.Tables("childfamily").Rows(i).Item(1)
                    checkDevorseFam = ds.Tables("childfamily").Rows(i).Item(1)

                    firstCheckIfThisIsDevorseam()

                    ' Exit For stops at the first parent row. pp_StrUserHasParentIdFam is set only
                    ' from child rows before it in table order, and otherwise keeps its earlier
                    ' value.
                    Exit For
                Else
                    pp_StrUserHasParentIdFam = ds.Tables("childfamily").Rows(i).Item(1)
                End If
            End If
        Next

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        '/////////////////////////////////////////////////////////////////////////////////////////////////////
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count

        For i = 0 To MaxRows - 1
            ' HasParents becomes true when any row of the family the user is a child in has a
            ' column 4 above zero.
            If pp_StrUserHasParentIdFam = ds.Tables("childfamily").Rows(i).Item(1) AndAlso ds.Tables("childfamily").Rows(i).Item(4) > 0 Then
                'by this if I will check if his parent or one from them is garid or not
                'If he found it he will change hasparents to true that mean he is have parent garid
                HasParents = True
                Exit For
            End If
        Next

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count

        For i = 0 To MaxRows - 1
            'If checkDevorseFam have Id that mean he was Deverce so i open the val user like he is not use check now
            If checkDevorseFam <> 0 Then
                If pp_StrUserId = ds.Tables("childfamily").Rows(i).Item(2) And ds.Tables("childfamily").Rows(i).Item(3) > 20 Then
                    'I will get the all famid for the kid if he is devorse
                    'because I dont need to show that cahceFamID on the tree for this user under 20 if he is show deverce
                    'and I cant check if thare is the same famid if he father or mother
                    'Like if the User was deverce and him and his deverce have kid in anther marrge
                    'So I clear if that or i clear erore

                    If setPPs <> 20 Then
                        setPPs = 4
                    End If

                    cahcePsMaxfam = cahcePsMaxfam + 1
                    cahcePsFamid(cahcePsMaxfam) = ds.Tables("childfamily").Rows(i).Item(1)

                    If ds.Tables("childfamily").Rows(i).Item(4) = 0 Then
                        setPPs = 1
                        ' GoTo setup skips the later scans and the mode choice, so setPPs = 1 is
                        ' final on this path. The open connection is reused by the setup block.
                        GoTo setup
                    End If

                    ' Jumping to EndPPs skips the Close below. The Open after the label is guarded
                    ' by the state check, so the connection stays as it is.
                    GoTo EndPPs
                End If
            Else
                If pp_StrUserId = ds.Tables("childfamily").Rows(i).Item(2) And ds.Tables("childfamily").Rows(i).Item(3) > 20 And _
                    ds.Tables("childfamily").Rows(i).Item(1) = checkDevorseFam Then
                    'I will get the all famid for the kid if he is devorse
                    'because I dont need to show that cahceFamID on the tree for this user under 20 if he is show deverce
                    'and I cant check if thare is the same famid if he father or mother
                    'Like if the User was deverce and him and his deverce have kid in anther marrge
                    'So I clear if that or i clear erore

                    If setPPs <> 20 Then
                        setPPs = 7
                    End If

                    cahcePsMaxfam = cahcePsMaxfam + 1
                    cahcePsFamid(cahcePsMaxfam) = ds.Tables("childfamily").Rows(i).Item(1)

                    If ds.Tables("childfamily").Rows(i).Item(4) = 0 Then
                        setPPs = 1
                        GoTo setup
                    End If

                    GoTo EndPPs
                End If
            End If
        Next


        If con.State = ConnectionState.Open Then
            con.Close()
        End If
EndPPs:
        '//////////////////////////////////////////////////////////////////////////////////////////////
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count

        For i = 0 To MaxRows - 1
            If pp_StrUserId = ds.Tables("childfamily").Rows(i).Item(2) And ds.Tables("childfamily").Rows(i).Item(3) < 21 Then
                If setPPs <> 20 Then
                    setPPs = 4
                End If
                ' Only the user's first child row is taken, and GoTo EndUnder20 leaves the loop
                ' right after it.
                cahcePsMaxfam = cahcePsMaxfam + 1
                cahcePsFamid(cahcePsMaxfam) = ds.Tables("childfamily").Rows(i).Item(1)
                'when he under 20 he get the FamID that he was in with the mother or the Father
                'so if he was in the mother famid and the father married another girl his FamID____
                'were not been got so by this PS i will make it be got
                'What if he was in the First fam and in Second fam if he 30 the system make Famid_ps===First fam,Second Fam
                'If he under 18 he will make Famid_ps===First fam
                GoTo EndUnder20
            End If
        Next

        If con.State = ConnectionState.Open Then
            con.Close()
        End If
EndUnder20:
        '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        If IsParent = False And HasParents = False Then
            'if he just a Child for his parent or parent of his mother or Father so we will show only froms the other fam
            setPPs = 1
        Else
            ' When IsParent is False and HasParents is True, no branch here sets setPPs. It keeps
            ' whatever the scans above left in it, such as 4 after a child row or 20.
            If (IsParent = True And HasParents = False) Then
                'here IsParent=True,Hasparents=false that mean he have kid and dont have Parents Garaed
                'so we need to add the famid for him to show his parent
                setPPs = 4
            End If

            If IsParent = True And HasParents = True Then
                'IsParent=True,Hasparents=True that mean he have Kid And his parent is a Gared so now we need to
                'add familiy for him for the tree becuase if he have kod in the garo we need to add him
                'He add it to setPPs because we will use it if he was under 20 for 1 or 4 or 7
                'if he pass on 20 by any way his famid is that that he is have in setPpp____20U7 {FID10,FID20}
                'if he pass on 20 by any way his famid is that that he is have in setPpp___20U4 {FID10,FID20}
                setPPs = 7
            End If

            If setPPs = 7 Then

                'This for When we are working on addUser not when we are working on addKid

                ParentNum = 21
                ' The fixed offsets below assume each call appended exactly one entry, either a
                ' found id or a zero. A call that finds no matching row, or only duplicates,
                ' appends nothing, and every later offset then lands one entry off.
                FoundParentInFam() 'this sub get the users that are in fam2
                ParentNum = 22
                FoundParentInFam() 'this sub get the users that are in fam2

                DoUserMinus = 1
                ParentNum = 21
                ' DoUserMinus 1 is the user appended by the 21 call above, and 0 is the one from
                ' the 22 call.
                FoundParentsFam()
                DoUserMinus = 0
                ParentNum = 22
                FoundParentsFam()

                '-----------------------------------------------------------------
                DoFamMinus = 1
                ParentNum = 21
                FoundParentInFam()

                DoFamMinus = 1
                ParentNum = 22
                FoundParentInFam()

                DoFamMinus = 0
                ParentNum = 21
                FoundParentInFam()

                DoFamMinus = 0
                ParentNum = 22
                FoundParentInFam()

                'to get parent for parent


                DoUserMinus = 3
                ' FoundParentsFamFirstGarosFam does not read ParentNum; only DoUserMinus chooses
                ' the user.
                ParentNum = 21
                FoundParentsFamFirstGarosFam()
                DoUserMinus = 2
                ParentNum = 22
                FoundParentsFamFirstGarosFam()
                DoUserMinus = 1
                ParentNum = 21
                FoundParentsFamFirstGarosFam()
                DoUserMinus = 0
                ParentNum = 22
                FoundParentsFamFirstGarosFam()
                '------------------------------------------------------------
                DoFamMinus = 3
                ParentNum = 21
                FoundParentInFam()

                DoFamMinus = 3
                ParentNum = 22
                FoundParentInFam()

                DoFamMinus = 2
                ParentNum = 21
                FoundParentInFam()

                DoFamMinus = 2
                ParentNum = 22
                FoundParentInFam()

                DoFamMinus = 1
                ParentNum = 21
                FoundParentInFam()

                DoFamMinus = 1
                ParentNum = 22
                FoundParentInFam()

                DoFamMinus = 0
                ParentNum = 21
                FoundParentInFam()

                DoFamMinus = 0
                ParentNum = 22
                FoundParentInFam()
                'to get parent for parent


                DoUserMinus = 7
                ParentNum = 21
                FoundParentsFamFirstGarosFam()
                DoUserMinus = 6
                ParentNum = 22
                FoundParentsFamFirstGarosFam()

                DoUserMinus = 5
                ParentNum = 21
                FoundParentsFamFirstGarosFam()
                DoUserMinus = 4
                ParentNum = 22
                FoundParentsFamFirstGarosFam()

                DoUserMinus = 3
                ParentNum = 21
                FoundParentsFamFirstGarosFam()
                DoUserMinus = 2
                ParentNum = 22
                FoundParentsFamFirstGarosFam()

                DoUserMinus = 1
                ParentNum = 21
                FoundParentsFamFirstGarosFam()
                DoUserMinus = 0
                ParentNum = 22
                FoundParentsFamFirstGarosFam()
            End If
            'IsParent=True,Hasparents=True that mean he have Kid And his parent is A father or mother But Not gared
            'So we just check if he have kid So we need to add it to showps
            If setPPs = 4 Then 'this is for when we are working on addMan not when we working on addUser
                If con.State = ConnectionState.Closed Then
                    con.Open()
                End If
                ds.Clear()
                sql = "SELECT * FROM tbl_child_fam"
                da = New OleDbDataAdapter(sql, con)
                da.Fill(ds, "childfamily")
                MaxRows = ds.Tables("childfamily").Rows.Count

                For i = 0 To MaxRows - 1
                    ' This reads the newest user. Unlike the helper methods, it appends every
                    ' matching row with no duplicate check, so several families can be added here.
                    ' Only codes below 20 match.
                    If cahcePsUserid(cahcePsMaxUser, 0) = ds.Tables("childfamily").Rows(i).Item(2) And _
                        ds.Tables("childfamily").Rows(i).Item(3) < 20 Then
                        'he get the village where he is and add it as parent one from them usually the gared
                        cahcePsMaxfam = cahcePsMaxfam + 1
                        cahcePsFamid(cahcePsMaxfam) = ds.Tables("childfamily").Rows(i).Item(1) 'it fount and fam user for each user
                    End If
                Next

                If con.State = ConnectionState.Open Then
                    con.Close()
                End If
                ParentNum = 21
                FoundParentInFam()
                ParentNum = 22
                FoundParentInFam()

                DoUserMinus = 1
                ParentNum = 21
                FoundParentsFam()
                DoUserMinus = 0
                ParentNum = 22
                FoundParentsFam()

                '-----------------------------------------------------------------
                DoFamMinus = 1
                ParentNum = 21
                FoundParentInFam()

                DoFamMinus = 1
                ParentNum = 22
                FoundParentInFam()

                DoFamMinus = 0
                ParentNum = 21
                FoundParentInFam()

                DoFamMinus = 0
                ParentNum = 22
                FoundParentInFam()

                'to get parent for parent


                DoUserMinus = 3
                ParentNum = 21
                FoundParentsFamFirstGarosFam()
                DoUserMinus = 2
                ParentNum = 22
                FoundParentsFamFirstGarosFam()
                DoUserMinus = 1
                ParentNum = 21
                FoundParentsFamFirstGarosFam()
                DoUserMinus = 0
                ParentNum = 22
                FoundParentsFamFirstGarosFam()
            End If
        End If

setup:
        If setPPs = 1 Then

            'This Ps because the while ago whent we delete it we want to make it again

            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            ds.Clear()
            sql = "SELECT * FROM tbl_child_fam"
            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "childfamily")
            MaxRows = ds.Tables("childfamily").Rows.Count

            For i = 0 To MaxRows - 1
                ' This adds every parent of the newest family who is not already listed. A zero
                ' newest family adds nothing.
                If cahcePsFamid(cahcePsMaxfam) <> 0 Then
                    If cahcePsFamid(cahcePsMaxfam) = ds.Tables("childfamily").Rows(i).Item(1) And _
                    ds.Tables("childfamily").Rows(i).Item(3) > 20 Then

                        CheckForUser = CheckForUser + 1

                        For Cahce = 1 To cahcePsMaxUser
                            If cahcePsUserid(Cahce, 0) = ds.Tables("childfamily").Rows(i).Item(2) Then
                                GoTo lendit
                            End If
                        Next

                        cahcePsMaxUser = cahcePsMaxUser + 1
                        cahcePsUserid(cahcePsMaxUser, 0) = ds.Tables("childfamily").Rows(i).Item(2)

lendit:
                    End If
                End If
            Next

            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End If

        ' This runs on every path, including the early GoTo setup exit.
        ShowPPPicLoad()
    End Sub

End Class
