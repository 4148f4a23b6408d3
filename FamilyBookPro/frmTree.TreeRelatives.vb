' Builds the in-memory grids that the tree form draws from. It reads tbl_child_fam, tbl_fam and
' tbl_pic in full through the shared con, da, ds and MaxRows, and filters rows in code by column
' index. In tbl_child_fam, column 1 is matched against family ids, column 2 holds a user id and
' column 3 a slot number, with slots under 21 and slots above 20 treated as separate groups.
' checkT seeds row 1 of cahcePsUserid with the searched user, calls loadChildsInFam (which runs
' loadBros, loadChilds and loadBros2), and then calls SaveFamiliesPic to turn ids into image
' paths. checkFamT does the same for the family view, filling pp_StrFamIdUserId and
' pp_StrFamIdUsersPic.
Imports FamilyBookPro.varaiables
Imports OleDb


Partial Public Class frmTree
    Inherits Form

#Region "AddChilds"
    ''' <summary>
    ''' Fills pp_StrFamIdUserId for family pp_StrFamId: row 21 holds its members by slot, row 22
    ''' holds another above-20 member of each child's own family, and rows 1 to 20 hold each child's
    ''' family by slot. It then resolves a picture path for every counted cell. maxChild,
    ''' maxGrandChild and maxGChild are only added to here, so they keep counting from whatever they
    ''' held before the call.
    ''' </summary>
    Private Sub checkFamT()

        Dim checkMaxUserIn2 As Integer
        ' checkMaxUserIn2 is never assigned, so this starts at 0 and later becomes the largest
        ' grandchild count.
        Dim checkMaxUserIn22 As Integer = checkMaxUserIn2
        Dim check As Integer = checkMaxUserIn22
        Dim x As Integer
        Dim y As Integer
        Dim z As Integer
        Dim v As Integer
        ' Check If Sqltable Is Connected or Is Close and open table--!!
        If con.State = ConnectionState.Closed Then con.Open()


        ' Fill adds rows to an existing table, so clearing ds first keeps MaxRows and the scan
        ' limited to this query's rows.
        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count
        '----------------
        'dim check index has any value on childsetup:
        '''''''''
        For y = 0 To MaxRows - 1
            ' For rows of this family, column 3 is the slot, column 2 the member and column 4 the
            ' family id kept for that slot. Only slots under 21 raise maxChild, but every slot is
            ' written, so a slot of 21 or more lands in cell 21 or higher of row 21.
            If pp_StrFamId = ds.Tables("childfamily").Rows(y).Item(1) Then
                check = ds.Tables("childfamily").Rows(y).Item(3)
                If check < 21 Then maxChild += 1
                pp_StrFamIdUserId(21, check) = ds.Tables("childfamily").Rows(y).Item(2)
                pp_StrFamIdUserLoadFamId(check) = ds.Tables("childfamily").Rows(y).Item(4)
            End If
        Next y
        If con.State = ConnectionState.Open Then con.Close()
        ' Check If Sqltable Is Connected or Is Close and open table--!!
        If con.State = ConnectionState.Closed Then con.Open()


        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count
        '----------------
        'Check if the usrid has ad child
        '''''''''
        For y = 0 To MaxRows - 1
            ' Child z is read from slot z, so this assumes the children's slots run from 1 to
            ' maxChild without gaps. For example, with three children a child in slot 5 is never
            ' checked. The last matching row wins.
            For z = 1 To maxChild
                If pp_StrFamIdUserLoadFamId(z) = ds.Tables("childfamily").Rows(y).Item(1) And ds.Tables("childfamily").Rows(y).Item(3) > 20 And ds.Tables("childfamily").Rows(y).Item(2) <> pp_StrFamIdUserId(21, z) Then
                    pp_StrFamIdUserId(22, z) = ds.Tables("childfamily").Rows(y).Item(2)
                End If
            Next
        Next y


        If con.State = ConnectionState.Open Then con.Close()
        ' Check If Sqltable Is Connected or Is Close and open table--!!
        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count
        '----------------
        'dim  check index has any value on childsetup:
        '''''''''
        For z = 0 To MaxRows - 1
            ' Every row is compared with all 20 child family ids. Example: if child 3's family has
            ' rows in slots 1, 2 and 21, row 3 gets cells 1, 2 and 21, and maxGrandChild(3)
            ' becomes 2.
            v = 1
            Do While v <= 20
                If pp_StrFamIdUserLoadFamId(v) = ds.Tables("childfamily").Rows(z).Item(1) Then
                    check = ds.Tables("childfamily").Rows(z).Item(3)
                    If check < 21 Then maxGrandChild(v) += 1
                    pp_StrFamIdUserId(v, check) = ds.Tables("childfamily").Rows(z).Item(2)
                End If
                v += 1
            Loop
        Next z
        If con.State = ConnectionState.Open Then con.Close()
        '----------------
        For z = 1 To maxChild
            ' The scan covers only children 1 to maxChild, in line with the pass above.
            If checkMaxUserIn22 < maxGrandChild(z) Then checkMaxUserIn22 = maxGrandChild(z)

        Next
        ' When no child family has any slot under 21, setPPs becomes 5 and both the picture lookup
        ' and the maxGChild total are skipped.
        If checkMaxUserIn22 = 0 Then
            setPPs = 5
            Exit Sub
        End If

        ''''''''''''''''''''''''''''''''''''''''''




        'Load Users Pic
        For v = 1 To 22
            Dim i As Integer
            ' Rows 1 to 20 scan only as many cells as the child has grandchildren; for example,
            ' maxGrandChild(3)=2 covers cells 1 and 2. Rows 21 and 22 scan a fixed 22 cells.
            If v < 21 Then i = maxGrandChild(v)
            If v > 20 Then i = 22
            For x = 1 To i
                ' Unused cells get an empty path, not the placeholder image.
                If pp_StrFamIdUserId(v, x) = "0" Or pp_StrFamIdUserId(v, x) = "" Then
                    pp_StrFamIdUsersPic(v, x) = ""
                Else
                    'Check for users pic in the Users folder
                    '1:"If UsrId Dosnt exist in main folder then copy the file from family_users Folder"
                    If con.State = ConnectionState.Closed Then con.Open()


                    ds.Clear()
                    sql = "SELECT * FROM tbl_pic"
                    da = New OleDbDataAdapter(sql, con)
                    da.Fill(ds, "pictures")
                    MaxRows = ds.Tables("pictures").Rows.Count
                    '----------------
                    For y = 0 To MaxRows - 1
                        ' The first choice is a tbl_pic row whose column 5 equals the id and whose
                        ' column 7 is 1; column 1 is the file name, joined to FBPicFolderLocation.
                        ' The GoTo leaves con open, which the guarded Open on the next cell and
                        ' the Close after the loops allow for.
                        If pp_StrFamIdUserId(v, x) = ds.Tables("pictures").Rows(y).Item(5) And ds.Tables("pictures").Rows(y).Item(7) = 1 Then
                            pp_StrFamIdUsersPic(v, x) = FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(y).Item(1)
                            GoTo nexts
                        End If
                    Next y
                    If con.State = ConnectionState.Open Then con.Close()

                    'Copy from Family Folder1
                    If con.State = ConnectionState.Closed Then con.Open()


                    ds.Clear()
                    sql = "SELECT * FROM tbl_pic"
                    da = New OleDbDataAdapter(sql, con)
                    da.Fill(ds, "pictures")
                    MaxRows = ds.Tables("pictures").Rows.Count
                    '----------------
                    For y = 0 To MaxRows - 1
                        ' The second pass accepts any picture row for the id, and the first one in
                        ' table order wins.
                        If pp_StrFamIdUserId(v, x) = ds.Tables("pictures").Rows(y).Item(5) Then
                            pp_StrFamIdUsersPic(v, x) = FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(y).Item(1)
                            GoTo nexts
                        End If
                    Next y
                    'if didt find users pic in family or usr picfoldet then loded empty pic---!
                    pp_StrFamIdUsersPic(v, x) = FBPicFolderLocation & "\" & "FBEmpty.jpg"
nexts:
                End If
            Next x
        Next v
        If con.State = ConnectionState.Open Then con.Close()

        ' Example: grandchild counts of 2, 0 and 3 add 5 to maxGChild.
        For x = 1 To maxChild
            maxGChild = maxGChild + maxGrandChild(x)
        Next
    End Sub
    ''' <summary>
    ''' Builds the cahcePsUserid grid around pp_StrUserId and then its pictures, moving ProgressBar1
    ''' between steps. DoEvents lets the bar repaint while the form's thread runs the queries.
    ''' </summary>
    Private Sub checkT()
        ProgressBar1.Value = 3
        Application.DoEvents()
        ProgressBar1.Value = 4
        '**************************
        ' This Sub Is Checking The tbl_Family For Res
        '**************************
        DoFamMinus = 0
        DoUserMinus = 0
        CheckForFam = 0
        CheckForUser = 0
        ParentNum = 0
        SearchUserId = 0
        cahcePsFamid1Top = 0
        cahcePsFamid1Under = 0
        '******************************************
        'Set Maxuser Pos to 1
        '******************************************
        cahcePsMaxUser = 1
        '******************************************
        'Set Bassic User Name
        '******************************************
        cahcePsUserid(cahcePsMaxUser, 0) = pp_StrUserId
        cahcePsUserName(cahcePsMaxUser, 0) = pp_strUserName & " " & pp_StrFamName
        ' loadChildsInFam matches SearchUserId against column 2, so it must be set before that
        ' call.
        SearchUserId = pp_StrUserId
        '******************************************
        'Recreate System Meximum Users
        '******************************************
        cahcePsMaxfamSys = cahcePsMaxfam
        ' The copies are taken before loadBros and loadChilds move cahcePsMaxUser to 20, 45 and
        ' beyond.
        cahcePsMaxUserSys = cahcePsMaxUser
        ProgressBar1.Value = 6
        Application.DoEvents()
        '******************************************
        'Checking tbl_Family For Add Users To Cahce
        '******************************************
        checkFamAndUserToAddToTree()
        ProgressBar1.Value = 7
        Application.DoEvents()
        '******************************************
        'Checking tbl_Child_Fam
        'For Load All Proccesed Users In this Family
        '******************************************
        loadChildsInFam()
        ProgressBar1.Value = 9
        Application.DoEvents()
        ' This runs last because it reads the rows and the cahcePsMaxUser value that the calls
        ' before it leave behind.
        SaveFamiliesPic()
        Application.DoEvents()
        ProgressBar1.Value = 10
        Exit Sub
    End Sub

    ''' <summary>
    ''' Maps cahcePsUserid to paths in PsloadUserPics, reading cell 0 of rows 1 to 19 and cells 1 to
    ''' 24 of rows 20 to cahcePsMaxUser. It uses the same two passes as checkFamT: first the column
    ''' 7 = 1 row, then any row for the id.
    ''' </summary>
    Private Sub SaveFamiliesPic()

        'Load Users Pic
        Dim z As Integer
        Dim x As Integer = 0
        For z = 1 To 19
            ' An id of "0" gets an empty path here, but control falls through to the check at
            ' nexts, so unused rows 1 to 19 end up with FBEmpty.jpg.
            If cahcePsUserid(z, x) = "0" Then
                PsloadUserPics(z, x) = ""
            Else
                'Check for users pic in the Users folder
                '1:"If UsrId Dosnt exist in main folder then copy the file from family_users Folder"

                If con.State = ConnectionState.Closed Then con.Open()

                ds.Clear()
                sql = "SELECT * FROM tbl_pic"
                da = New OleDbDataAdapter(sql, con)
                da.Fill(ds, "pictures")
                MaxRows = ds.Tables("pictures").Rows.Count
                '----------------
                For y = 0 To MaxRows - 1
                    If ds.Tables("pictures").Rows(y).Item(5) = cahcePsUserid(z, x) And ds.Tables("pictures").Rows(y).Item(7) = 1 Then
                        PsloadUserPics(z, x) = FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(y).Item(1)
                        GoTo nexts
                    End If
                Next y
                If con.State = ConnectionState.Open Then con.Close()

                'Copy from Family Folder1
                If con.State = ConnectionState.Closed Then con.Open()

                ds.Clear()
                sql = "SELECT * FROM tbl_pic"
                da = New OleDbDataAdapter(sql, con)
                da.Fill(ds, "pictures")
                MaxRows = ds.Tables("pictures").Rows.Count
                '----------------
                For y = 0 To MaxRows - 1
                    ' This pass compares column 5 against the id, so any photo of the user is
                    ' taken. The first such row ends the scan; with none, the placeholder is set
                    ' below.
                    If ds.Tables("pictures").Rows(y).Item(5) = cahcePsUserid(z, x) Then
                        If ds.Tables("pictures").Rows(y).Item(5) = cahcePsUserid(z, 0) Then
                            PsloadUserPics(z, x) = FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(y).Item(1)
                            GoTo nexts
                        Else
                            GoTo nexts
                        End If
                    End If
                Next y
                If con.State = ConnectionState.Open Then con.Close()
            End If
nexts:
            ' The GoTo jumps also land here and skip the Close calls; the guarded Open calls allow
            ' for the connection still being open.
            If PsloadUserPics(z, x) = "" Then
                PsloadUserPics(z, x) = FBPicFolderLocation & "\" & "FBEmpty.jpg"
            End If

        Next
        ' Starting at row 20 covers both the loadBros rows (21 and up) and the loadChilds rows (46
        ' and up), as far as cahcePsMaxUser reaches. If cahcePsMaxUser is under 20, the loop does
        ' nothing.
        For z = 20 To cahcePsMaxUser
            For x = 1 To 24
                ' Unlike in the first loop, a zero id keeps its empty path, because nexts1 and the
                ' placeholder check sit inside the Else.
                If cahcePsUserid(z, x) = 0 Then
                    PsloadUserPics(z, x) = ""
                Else
                    'Check for users pic in the Users folder
                    '1:"If UsrId Dosnt exist in main folder then copy the file from family_users Folder"

                    If con.State = ConnectionState.Closed Then con.Open()

                    ds.Clear()
                    sql = "SELECT * FROM tbl_pic"
                    da = New OleDbDataAdapter(sql, con)
                    da.Fill(ds, "pictures")
                    MaxRows = ds.Tables("pictures").Rows.Count
                    '----------------
                    For y = 0 To MaxRows - 1
                        If ds.Tables("pictures").Rows(y).Item(5) = cahcePsUserid(z, x) And ds.Tables("pictures").Rows(y).Item(7) = 1 Then
                            PsloadUserPics(z, x) = FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(y).Item(1)
                            GoTo nexts1
                        End If
                    Next y
                    If con.State = ConnectionState.Open Then con.Close()

                    'Copy from Family Folder1 

                    If con.State = ConnectionState.Closed Then con.Open()

                    ds.Clear()
                    sql = "SELECT * FROM tbl_pic"
                    da = New OleDbDataAdapter(sql, con)
                    da.Fill(ds, "pictures")
                    MaxRows = ds.Tables("pictures").Rows.Count
                    '----------------
                    For y = 0 To MaxRows - 1
                        If ds.Tables("pictures").Rows(y).Item(5) = cahcePsUserid(z, x) Then
                            PsloadUserPics(z, x) = FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(y).Item(1)
                            GoTo nexts1
                        End If
                    Next y
                    If con.State = ConnectionState.Open Then con.Close()

nexts1:
                    If PsloadUserPics(z, x) = "" Then
                        PsloadUserPics(z, x) = FBPicFolderLocation & "\" & "FBEmpty.jpg"
                    End If
                End If
            Next
        Next
    End Sub
#End Region

#Region "Treee System 2"
    ''' <summary>
    ''' Finds the families of SearchUserId. A row with a slot under 21 sets cahcePsFamid1Top and
    ''' SearchUserIdCNumber; a row with a slot above 20 sets cahcePsFamid1Under and
    ''' SearchUserIdParentNumber. When several rows match, the last in table order wins.
    ''' </summary>
    Private Sub loadChildsInFam()

        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count
        '----------------

        For y = 0 To MaxRows - 1

            If SearchUserId = ds.Tables("childfamily").Rows(y).Item(2) Then
                If ds.Tables("childfamily").Rows(y).Item(3) < 21 Then

                    cahcePsFamid1Top = ds.Tables("childfamily").Rows(y).Item(1)
                    SearchUserIdCNumber = ds.Tables("childfamily").Rows(y).Item(3)
                Else

                    SearchUserIdParentNumber = ds.Tables("childfamily").Rows(y).Item(3)
                End If

            End If
            If SearchUserId = ds.Tables("childfamily").Rows(y).Item(2) And ds.Tables("childfamily").Rows(y).Item(3) > 20 Then

                cahcePsFamid1Under = ds.Tables("childfamily").Rows(y).Item(1)
            End If
        Next y
        If con.State = ConnectionState.Open Then con.Close()

        ' loadBros runs before loadChilds so that cahcePsMaxUser ends at the last child row.
        ' Sibling rows start at 21 and child rows at 46, so the two groups stay apart while there
        ' are at most 25 siblings. Example: three siblings fill rows 21 to 23, two children fill
        ' rows 46 and 47, and cahcePsMaxUser ends at 47.
        If cahcePsFamid1Top <> 0 Then loadBros()
        If cahcePsFamid1Under <> 0 Then loadChilds()
        loadBros2()
        Exit Sub


    End Sub
    ''' <summary>
    ''' FormFocusTree selects the family: cahcePsFamid1Under for "ShowUsersTree" and pp_StrFamId for
    ''' "ShowFamilyTree". Any other value leaves FamId at 0.
    ''' </summary>
    Private Sub loadChilds()
        Dim FamId As Integer
        If FormFocusTree = "ShowUsersTree" Then FamId = cahcePsFamid1Under
        If FormFocusTree = "ShowFamilyTree" Then FamId = pp_StrFamId
        cahcePsMaxUser = 45

        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count
        '----------------

        For x = 0 To MaxRows - 1
            If FamId = ds.Tables("childfamily").Rows(x).Item(1) Then
                ' Each member takes a new row from 46 up, with its id in the cell numbered by its
                ' slot, and slots above 20 are kept. Example: if the first match is in slot 2, it
                ' goes to cahcePsUserid(46, 2).
                cahcePsMaxUser += 1
                cahcePsUserid(cahcePsMaxUser, ds.Tables("childfamily").Rows(x).Item(3)) = ds.Tables("childfamily").Rows(x).Item(2)
            End If

        Next
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    Private Sub loadBros()
        cahcePsMaxUser = 20

        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count
        '----------------

        For x = 0 To MaxRows - 1
            ' Lists the members of cahcePsFamid1Top with slots under 21, one per row from 21 up,
            ' including the searched user; each id goes in the cell numbered by its slot.
            If cahcePsFamid1Top = ds.Tables("childfamily").Rows(x).Item(1) And ds.Tables("childfamily").Rows(x).Item(3) < 21 Then
                cahcePsMaxUser += 1
                cahcePsUserid(cahcePsMaxUser, ds.Tables("childfamily").Rows(x).Item(3)) = ds.Tables("childfamily").Rows(x).Item(2)
            End If

        Next
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    Private Sub loadBros2()
        'Load the family number
        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "family")
        MaxRows = ds.Tables("family").Rows.Count
        '----------------

        For x = 0 To MaxRows - 1
            ' Column 6 of the matching tbl_fam rows goes into the two CNum fields. An id with no
            ' matching row leaves its field at its previous value.
            If cahcePsFamid1Top = ds.Tables("family").Rows(x).Item(0) Then cahcePsFamid1TopCNum = ds.Tables("family").Rows(x).Item(6)
            If cahcePsFamid1Under = ds.Tables("family").Rows(x).Item(0) Then cahcePsFamid1UnderCNum = ds.Tables("family").Rows(x).Item(6)
        Next
        If con.State = ConnectionState.Open Then con.Close()
    End Sub
    Private Sub firstCheckIfThisIsDevorseam()


        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_fam"
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "family")
        MaxRows = ds.Tables("family").Rows.Count
        '----------------
        For x = 0 To MaxRows - 1
            ' The first row whose column 0 equals checkDevorseFam ends the scan. If its columns 9
            ' and 10 are both 0, checkDevorseFam is cleared to 0; otherwise, or when no row
            ' matches, the value is left as it was.
            If checkDevorseFam = ds.Tables("family").Rows(x).Item(0) Then
                If ds.Tables("family").Rows(x).Item(9) = 0 And ds.Tables("family").Rows(x).Item(10) = 0 Then
                    checkDevorseFam = 0
                    Exit For
                End If
                Exit For
            End If

        Next
        If con.State = ConnectionState.Open Then con.Close()

    End Sub
#End Region
End Class
