' Fills cached family and person display names from the database, sets the settings form's
' captions for Hebrew or English, and shows up to four preset background thumbnails. Clicking the
' build button turns the chosen generation count into setPPs and exports the tree to PowerPoint,
' either through the set5, set15 and set20 routines or through export8FamilyTree, which places
' parent, child and grandchild pictures on one slide. The steps share form-level state: the
' cahcePs caches, pp_StrFamIdUsersPic, setPPs, maxChild and maxGrandChild. The one-generation path
' runs checkAgain to reload children and pictures before PPExport.
Imports OleDb
Partial Public Class frmTree
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cache slot TD is compared only with table row TD, so names refresh only where the cache
    ''' follows the table's row order.
    ''' </summary>
    Private Sub ShowPPPicLoad()
        Dim famCount As Integer = 1
        Dim TD As Integer
        ' Each pass clears ds and runs the same query again, so the DataSet holds only the current
        ' "family" table.
        For famCount = 1 To cahcePsMaxfam
            If con.State = ConnectionState.Closed Then con.Open()
            ds.Clear()
            sql = "SELECT * FROM tbl_fam"
            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "family")
            MaxRows = ds.Tables("family").Rows.Count
            For TD = 0 To MaxRows - 1
                If cahcePsFamid(TD) = ds.Tables("family").Rows(TD).Item(0) Then
                    ' Column 16 picks the joining word: 0 puts the Hebrew prefix "ו" on the second
                    ' name, 1 uses " and ". Column 11 = 1 appends " - " and column 4. For example,
                    ' columns 2, 3 and 1 = A, B, C with 16 = 1 and 11 = 0 give "A and B C".
                    If ds.Tables("family").Rows(TD).Item(16) = 0 Then
                        If ds.Tables("family").Rows(TD).Item(11) = 0 Then cahcePsFamName(TD) = ds.Tables("family").Rows(TD).Item(2) & " ו" & ds.Tables("family").Rows(TD).Item(3) & " " & ds.Tables("family").Rows(TD).Item(1)
                        If ds.Tables("family").Rows(TD).Item(11) = 1 Then cahcePsFamName(TD) = ds.Tables("family").Rows(TD).Item(2) & " ו" & ds.Tables("family").Rows(TD).Item(3) & " " & ds.Tables("family").Rows(TD).Item(1) & " - " & ds.Tables("family").Rows(TD).Item(4)
                    End If
                    If ds.Tables("family").Rows(TD).Item(16) = 1 Then
                        If ds.Tables("family").Rows(TD).Item(11) = 0 Then cahcePsFamName(TD) = ds.Tables("family").Rows(TD).Item(2) & " and " & ds.Tables("family").Rows(TD).Item(3) & " " & ds.Tables("family").Rows(TD).Item(1)
                        If ds.Tables("family").Rows(TD).Item(11) = 1 Then cahcePsFamName(TD) = ds.Tables("family").Rows(TD).Item(2) & " and " & ds.Tables("family").Rows(TD).Item(3) & " " & ds.Tables("family").Rows(TD).Item(1) & " - " & ds.Tables("family").Rows(TD).Item(4)
                    End If
                    ' A match goes on to the next row, so every matching slot is refreshed. The State check
                    ' at the top avoids opening it twice.
                    Continue For
                End If
            Next
            ' The connection is closed after each pass, and the check at the top of the next pass
            ' reopens it.
            If con.State = ConnectionState.Open Then con.Close()
NxtFam:
        Next famCount
        ' Person names use the same pattern, bounded by cahcePsMaxUser and matched on column 0 of
        ' the two-dimensional cache.
        For famCount = 1 To cahcePsMaxUser
            If con.State = ConnectionState.Closed Then con.Open()
            ds.Clear()
            sql = "SELECT * FROM tbl_user"
            da = New OleDbDataAdapter(sql, con)
            da.Fill(ds, "user")
            MaxRows = ds.Tables("user").Rows.Count
            For TD = 0 To MaxRows - 1
                If cahcePsUserid(TD, 0) = ds.Tables("user").Rows(TD).Item(0) Then
                    ' When column 6 is non-empty, column 13 chooses "בן" (1) or "בת" (0) between
                    ' columns 1 and 4 and columns 6 and 7. Otherwise only columns 1 and 4 are
                    ' joined.
                    If ds.Tables("user").Rows(TD).Item(6) <> "" Then
                        If ds.Tables("user").Rows(TD).Item(13) = 1 Then cahcePsUserName(TD, 0) = ds.Tables("user").Rows(TD).Item(1) & " " & ds.Tables("user").Rows(TD).Item(4) & " בן " & ds.Tables("user").Rows(TD).Item(6) & " " & ds.Tables("user").Rows(TD).Item(7)
                        If ds.Tables("user").Rows(TD).Item(13) = 0 Then cahcePsUserName(TD, 0) = ds.Tables("user").Rows(TD).Item(1) & " " & ds.Tables("user").Rows(TD).Item(4) & " בת " & ds.Tables("user").Rows(TD).Item(6) & " " & ds.Tables("user").Rows(TD).Item(7)
                    Else
                        cahcePsUserName(TD, 0) = ds.Tables("user").Rows(TD).Item(1) & " " & ds.Tables("user").Rows(TD).Item(4)
                    End If
                    Continue For
                End If
            Next
            If con.State = ConnectionState.Open Then con.Close()
NxtUser:
        Next famCount
        If Check4G = True Then
        End If
    End Sub

    ''' <summary>
    ''' Only "Heb" and "Eng" are handled. Any other aLang leaves the designer captions in place.
    ''' </summary>
    Private Sub SetLang()
        If aLang = "Heb" Then
            Me.Text = "הגדרות לבניית העץ המשפחתי"
            lblTreeSize.Text = "קבע את מספר הדורות להצגה בעץ"
            lblSetTree.Text = "לחץ על התחל לבניית העץ"
            lblSetPic.Text = "ניתן לקבוע תמונת רקע מהבאים"
            BtnCreateTree.Text = "התחל בבניית העץ"
            BtnChooseStartupFam.Text = "חפש"
            BtnHome.Text = "בית"
            lblWait.Text = "אנא המתן..."
            RbtDor1.Text = "תצורת דור אחד"
            RbtDor2.Text = "תצורת שני דורות"
            RbtDor3.Text = "תצורת שלושה דורות"
            lblRtl.Text = "ימין לשמאל"
            ChkRtL.Text = "הצג עץ מימין לשמאל"
            lblWait.Text = "אנא המתן..."
        End If
        If aLang = "Eng" Then
            Me.Text = "Setting to Built the Family Tree"
            lblTreeSize.Text = "Choose Generation Number"
            lblSetTree.Text = "Click to start Builting the Tree"
            lblSetPic.Text = "Set Background Picture from Those"
            BtnCreateTree.Text = "Start Built Tree"
            BtnChooseStartupFam.Text = "Search"
            BtnHome.Text = "Home"
            lblWait.Text = "Please Wait..."
            RbtDor1.Text = "Display One Generation"
            RbtDor2.Text = "Display Two Generations"
            RbtDor3.Text = "Display Tree Generations"
            lblRtl.Text = "Right to Left"
            ChkRtL.Text = "Show Tree Right to Left"
            lblWait.Text = "Please Wait..."
        End If
    End Sub

    ''' <summary>
    ''' findIfFileExist reads the shared findIfFileExistStr and sets findIfFileExistBoolean, so the
    ''' path must be set before each call and the flag read before the next one. A missing file
    ''' leaves that PictureBox unchanged.
    ''' </summary>
    Private Sub LoadTreePic()
        findIfFileExistStr = FBPicDefFolderLocation & "\FBTree1.jpg"
        findIfFileExist()
        If findIfFileExistBoolean = True Then PicTree1.ImageLocation = findIfFileExistStr
        findIfFileExistStr = FBPicDefFolderLocation & "\FBTree2.jpg"
        findIfFileExist()
        If findIfFileExistBoolean = True Then PicTree2.ImageLocation = findIfFileExistStr
        findIfFileExistStr = FBPicDefFolderLocation & "\FBTree3.jpg"
        findIfFileExist()
        If findIfFileExistBoolean = True Then PicTree3.ImageLocation = findIfFileExistStr
        findIfFileExistStr = FBPicDefFolderLocation & "\FBTree4.jpg"
        findIfFileExist()
        If findIfFileExistBoolean = True Then PicTree4.ImageLocation = findIfFileExistStr
    End Sub

    ''' <summary>
    ''' The radio buttons map one, two and three generations to setPPs 5, 15 and 20, the values
    ''' PPExport dispatches on. With none checked, setPPs keeps its earlier value.
    ''' </summary>
    Private Sub BtnCreateTree_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BtnCreateTree.Click
        If FormFocusTree = "ShowUsersTree" Then
            If RbtDor1.Checked = True Then setPPs = 5
            If RbtDor2.Checked = True Then setPPs = 15
            If RbtDor3.Checked = True Then setPPs = 20
            ' One generation of a person with no family of his own shows the family he is a child in.
            If setPPs = 5 And cahcePsFamid1Under = 0 Then
                ' The top family and its child number are copied into the "under" slots, so
                ' checkAgain reloads that family's children and pictures before export.
                cahcePsFamid1Under = cahcePsFamid1Top : cahcePsFamid1UnderCNum = cahcePsFamid1TopCNum
                checkAgain()
            End If
            PPExport()
        End If
        ' On the family path, setPPs 5 uses maxChild as the child number and goes through the same
        ' reload. Every other value uses the single-slide layout in export8FamilyTree.
        If FormFocusTree = "ShowFamilyTree" Then
            If setPPs = 5 Then
                cahcePsFamid1UnderCNum = maxChild
                checkAgain()
                PPExport()
            Else
                export8FamilyTree()
            End If
        End If
        ' Lets the form repaint before messageOnTop shows the msgStr chosen just above. CloseAll
        ' then runs.
        Application.DoEvents()
        If aLang = "Heb" Then msgStr = "עץ משפחה הופק על פני מצגת"
        If aLang = "Eng" Then msgStr = "Tree was Created on PowerPoint"
        frmTop.messageOnTop()
        CloseAll()
    End Sub

    ''' <summary>
    ''' The progress values 9 and 10 need ProgressBar1.Maximum to be at least 10, or the assignment
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub checkAgain()
        loadChilds()
        ProgressBar1.Value = 9 : Application.DoEvents()
        SaveFamiliesPic()
        Application.DoEvents()
        ProgressBar1.Value = 10 : Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Coordinates are in points on a 720 by 540 slide. Row 21, columns 21 and 22 hold the parents.
    ''' Rows 21 and 22, column LR hold child LR's pair of pictures. Row dor, column i holds
    ''' grandchild i of child dor.
    ''' </summary>
    Private Sub export8FamilyTree()
        Dim SetPPfamPic As Integer = 0
        Dim SetPPfamPicH As Integer = 0
        Dim NewTop As Integer
        Dim PicW As Integer = 0
        Dim PicH As Integer = 0
        Dim HightGB As Integer = 0


        Dim MaxH As Integer = 0
        Dim SumGchild As Integer = 0

        ' Late binding through CreateObject needs PowerPoint installed. Making it visible lets the
        ' user watch the slide being built.
        Dim app As Object = CreateObject("PowerPoint.Application")
        With app
            .Visible = True
        End With

        Dim activePresentation As Object = app.Presentations.Add(True)
        Dim activeSlide As Object = activePresentation.Slides.Add((activePresentation.Slides.Count + 1), 12)

        Dim Ctimes As Integer 'Calculated how many time nned to open new page.
        Dim child As Integer
        Dim SumC As Integer 'where the page end (sum of cild up.)

        Dim PageWidth As Integer = 0

        Dim T As Integer
        Dim q As Integer = 0
        Dim e As Integer = 0
        Dim w As Integer = 1
        Dim FixTopGrand As Integer = 0
        Dim LR As Integer = 0
        Dim dor As Integer = 0
        Dim D, dCtimesLaps, PPC As Integer
        Dim PPCcount As Double
        Dim SetPPC As Double
        Dim SumP As Integer
        Dim BeginTopMinyGap As Integer = 0

        Dim m As Integer = 0
        Dim p As Integer
        Dim i As Integer

        PageWidth = 720
        Dim PageHeight As Integer = 540

        '========== Loading the Page Backgound to the 1st page           ######
        If BackgoundPicSelect <> "" Then
            ' The background is stretched over the whole slide and added first, so later pictures
            ' sit above it. Clearing the selection means the next export has no background unless
            ' one is chosen again.
            activeSlide.Shapes.AddPicture(BackgoundPicSelect, False, True, 0, 0, PageWidth, PageHeight)
            BackgoundPicSelect = ""
        End If

        If maxChild < 7 And maxGChild < 22 Then
            PicH = 160
            PicW = 120
        Else
            PicH = 130
            PicW = 105
        End If

        '======== Loading the Parents pictures on page 1                ######
        Dim PicA As Integer = PageWidth \ 2
        If pp_StrFamIdUsersPic(21, 21) = "" Then GoTo Skiping
        ' The parents straddle the centre line at x 360 with a 20-point gap. With PicW 120, the
        ' left picture starts at 230 and the right one at 370.
        activeSlide.Shapes.AddPicture(pp_StrFamIdUsersPic(21, 21), False, True, PicA - 10 - PicW, 10, PicW, PicH)
Skiping:
        If pp_StrFamIdUsersPic(21, 22) = "" Then GoTo skiping2
        activeSlide.Shapes.AddPicture(pp_StrFamIdUsersPic(21, 22), False, True, PicA + 10, 10, PicW, PicH)
skiping2:

        '======== if number of child are less ther 7  on page 2, can get higher pic
        Dim FixTop As Integer
        If maxChild < 7 And maxGChild < 22 Then
            FixTop = 180
        Else
            FixTop = 140
        End If

        ' Each child gets two pictures. maxChild must be at least 1, because 0 gives an infinite
        ' width that fails the Integer conversion. Example with maxChild 3: PicW 120, PicH 156
        ' (kept because it is at most 160), SumP 12, PicW 108, SumP 9, row width 108*6+9*7 = 711,
        ' T = 4.5, stored as 4.
        PicW = PageWidth / (maxChild * 2)
        PicH = PicW * 1.3
        If PicH > 160 Then
            PicH = 160 : PicW = 120
        End If
        SumP = PicW / 10
        PicW = PicW - SumP
        SumP = (SumP * maxChild) / (maxChild + 1)
        HightGB = PicW * maxChild * 2 + SumP * (maxChild * 2 + 1)
        T = ((PageWidth - HightGB) / 2)


        '======== if user have brothers, show them at Grand Children generation  

        Dim LR2(20) As Integer
        ' LR2 gives each child a vertical offset that grows toward the middle from both ends, so
        ' the row bends downward. With maxChild 4, w = 10 and the offsets end as 0, 20, 20, 0.
        ' With 3 they are 0, 13, 0.
        SumGchild = maxChild \ 2
        w = 40 \ maxChild
        SumGchild += 1
        For LR = 1 To SumGchild
            LR2(LR) = (w * (LR - 1))
            LR2(maxChild - LR + 1) = (w * (LR - 1))
        Next LR

        '============================================== Show Users
        For LR = 1 To maxChild
            ' An empty path is skipped without advancing T, so the next picture closes the gap.
            For p = 21 To 22
                If pp_StrFamIdUsersPic(p, LR) = "" Then GoTo skiping4
                activeSlide.Shapes.AddPicture(pp_StrFamIdUsersPic(p, LR), False, True, T, FixTop + LR2(LR), PicW, PicH)
                T = T + PicW + SumP
skiping4:
            Next p
            T += BeginTopMinyGap
        Next LR
        MaxH = PicH
        '========================================= Users Family
        For LR = 1 To maxChild
            ' Ctimes becomes the largest grandchild count of any child (0 if there are none), and
            ' that sizes every column.
            If Ctimes < maxGrandChild(LR) Then Ctimes = maxGrandChild(LR)
        Next LR

        '======== Calculate how many parts need to be done.             
        PPC = (PageWidth / maxChild)
        If Ctimes = 0 Then GoTo Skiping5
        Dim PPCcut(10) As Integer

        dCtimesLaps = Ctimes
' Each pass tries e rows of dCtimesLaps pictures and keeps the size while the rows that fit in 180
' points can hold Ctimes. Example with PPC 360 and Ctimes 6: 60x84 fits about 2.14 rows (kept),
' then 3 per row at 120x168 fits about 1.07 rows (rejected).
Redo:
        e += 1 'add page 
        PicW = ((PPC / dCtimesLaps))
        PicH = PicW * 1.4
        PPCcount = (180 / PicH)
        If PPCcount * dCtimesLaps > Ctimes Then SetPPfamPic = PicW : SetPPfamPicH = PicH : PPCcount = SetPPC : q = dCtimesLaps Else GoTo RetT1
        dCtimesLaps = Math.Ceiling(Ctimes / (e + 1))
        GoTo Redo
' From here dCtimesLaps holds the rejected attempt's value; e is set back to the kept size's row count.
RetT1:
        ' If even one row of all Ctimes pictures did not fit, the fallback is 180 high by 129
        ' wide.
        If SetPPfamPic = 0 Then SetPPfamPicH = 180 : SetPPfamPic = SetPPfamPicH / 1.4 Else e -= 1
        PicW = SetPPfamPic
        PicH = SetPPfamPicH
        Dim FC As Integer = 1
        SumC = Ctimes
        ' Splits Ctimes into near-equal parts with the larger ones first. For example, 7 over 3
        ' parts gives 3, 2, 2.
        For D = 1 To dCtimesLaps 'Calculate How many pic in each Part.
            m += 1
            PPCcut(D) = Math.Ceiling(SumC / (dCtimesLaps - D + 1))
            SumC = SumC - PPCcut(D)
        Next D


        ' FixTopGrand is the column's left x, not a top.
        For dor = 1 To maxChild
            FC = 1 : child = 1
            FixTopGrand = PPC * (dor - 1)
            '============ Got a Parts
            If maxChild < 7 And maxGChild < 22 Then
                NewTop = 240
            Else
                NewTop = 210
            End If
            ' This child's grandchildren are split over e rows the same way. For example, 5 over 2
            ' rows gives 3 and 2.
            SumC = maxGrandChild(dor)
            For i = 1 To maxGrandChild(dor)
                If SumC <= 0 Then Exit For
                PPCcut(i) = Math.Ceiling(SumC / (e - i + 1))
                SumC -= PPCcut(i)
            Next i

            ' A picture normally starts a new row at x 10 in the column. When the counter reaches
            ' the current part size, it stays on the previous row, shifted right (or centred on a
            ' new row if the part size is 1). With parts 3 and 2, PicW 60 and a 360-wide column, x
            ' runs 10, 10, 200, 10, 260.
            For i = 1 To maxGrandChild(dor)
                If child = PPCcut(FC) Then
                    If child = 1 Then
                        NewTop += PicH + 5
                        T = FixTopGrand + (PPC - (PicW * child)) / 2
                    Else
                        NewTop = NewTop
                        T = FixTopGrand + (PPC - (PicW * child)) + 20
                    End If
                    FC += 1 : child = 0
                Else
                    T = FixTopGrand + 10
                    NewTop += PicH + 5
                End If
                child = child + 1

                ' The first empty path ends this child's column. Later grandchildren are not
                ' placed.
                If pp_StrFamIdUsersPic(dor, i) = "" Then GoTo nexDor
                ' Adding LR2(dor) keeps each column in line with its parent's bend.
                activeSlide.Shapes.AddPicture(pp_StrFamIdUsersPic(dor, i), False, True, T, NewTop + LR2(dor), PicW, PicH)
                T = T + PicW
            Next i
nexDor:
        Next dor

Skiping5:

    End Sub

    ''' <summary>
    ''' setPPs values other than 5, 15 and 20 export nothing.
    ''' </summary>
    Private Sub PPExport()
        Application.DoEvents()

        If setPPs = 20 Then set20()
        If setPPs = 15 Then set15()
        If setPPs = 5 Then set5()
    End Sub

End Class
