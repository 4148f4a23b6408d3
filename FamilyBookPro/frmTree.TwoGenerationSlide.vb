' Builds one PowerPoint slide through late-bound COM calls: an optional full-slide background, two
' photos side by side near the bottom, a row of photos at the column slots, a top row of child
' photos and two parent photos. All input comes from shared state in varaiables: photo paths in
' PsloadUserPics indexed by row band and column slot, the sibling and child counts, the selected
' slot numbers and the TreeR2L flag. The method fills TreeBrosLocation and TreeChildLocation as it
' goes, so those arrays hold the latest layout after each call. All positions are in points on a
' 720 by 540 slide.
Imports OleDb
Imports System.Runtime.InteropServices
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop


Partial Public Class frmTree
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs PowerPoint available to CreateObject. The application is left visible and open with
    ''' the new presentation; nothing is saved or closed here.
    ''' </summary>
    Private Sub set15()


        Dim oApp As Object
        oApp = CreateObject("PowerPoint.Application")
        oApp.Visible = True
        Dim oPres As Object
        oPres = oApp.Presentations.Add(True)

        ' 增加一幻灯片
        Dim oSlide As Object
        ' Appends the slide after any existing ones, using layout code 12; every shape added below
        ' goes on this one slide.
        oSlide = oPres.Slides.Add(oPres.Slides.Count + 1, 12)

        Dim ddWidth, ddHeight As Integer

        ' These sizes serve as the slide's full width and height for the background, and as the
        ' base for centering and for the row bands below.
        ddWidth = 720
        ddHeight = 540
        If varaiables.BackgoundPicSelect <> "" Then
            oSlide.Shapes.AddPicture(varaiables.BackgoundPicSelect, False, True, 0, 0, ddWidth, ddHeight)
            ' Clearing the path makes a chosen background apply to this slide only; a later call
            ' draws no background unless the path is set again.
            varaiables.BackgoundPicSelect = ""
        Else

        End If

        Dim ddwidth1, ddheight1 As Integer

        ddheight1 = 120
        ddwidth1 = 160
        Dim vxTopX, vxtopy As Integer
        Dim vxTempX As Integer
        vxTempX = 20
        ' Despite the names, vxTopX becomes the top (540 - 160 - 20 = 360) and vxtopy the left
        ' ((720 - 260) / 2 = 230). ddheight1 (120) serves as the width and ddwidth1 (160) as the
        ' height.
        vxTopX = ddHeight - ddwidth1 - 20
        vxtopy = (ddWidth - (ddheight1 * 2 + vxTempX)) / 2
        If varaiables.PsloadUserPics(2, 0) <> "" Then
            ' Placed at left 370, which is 20 points right of the (3, 0) photo at 230, so the pair
            ' is centered on the slide.
            oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(2, 0), False, True, vxtopy + ddheight1 + vxTempX, vxTopX, ddheight1, ddwidth1)
        Else

        End If
        If varaiables.PsloadUserPics(3, 0) <> "" Then
            oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(3, 0), False, True, vxtopy, vxTopX, ddheight1, ddwidth1)
        Else

        End If

        Dim leftidtempx As Integer
        leftidtempx = 0


        Dim Starx As Integer
        Dim intloop, intLoop1 As Integer
        Dim IntLeftTreex, IntLeftTreey As Integer
        Dim intLeftTree2x As Integer

        ' Sibling photo size (width y, height x) shrinks as the sibling count grows: 80 x 100
        ' below 9, down to 25 x 40 from 19.
        If varaiables.cahcePsFamid1TopCNum < 9 Then
            IntLeftTreey = 80
            IntLeftTreex = 100
        End If

        If varaiables.cahcePsFamid1TopCNum > 8 And varaiables.cahcePsFamid1TopCNum < 10 Then
            IntLeftTreey = 75
            IntLeftTreex = 95
        End If
        If varaiables.cahcePsFamid1TopCNum > 9 And varaiables.cahcePsFamid1TopCNum < 11 Then
            IntLeftTreey = 70
            IntLeftTreex = 90
        End If
        If varaiables.cahcePsFamid1TopCNum > 10 And varaiables.cahcePsFamid1TopCNum < 12 Then
            IntLeftTreey = 65
            IntLeftTreex = 85
        End If
        If varaiables.cahcePsFamid1TopCNum > 11 And varaiables.cahcePsFamid1TopCNum < 13 Then
            IntLeftTreey = 60
            IntLeftTreex = 80
        End If
        If varaiables.cahcePsFamid1TopCNum > 12 And varaiables.cahcePsFamid1TopCNum < 14 Then
            IntLeftTreey = 55
            IntLeftTreex = 70
        End If
        If varaiables.cahcePsFamid1TopCNum > 13 And varaiables.cahcePsFamid1TopCNum < 15 Then
            IntLeftTreey = 50
            IntLeftTreex = 65
        End If
        If varaiables.cahcePsFamid1TopCNum > 14 And varaiables.cahcePsFamid1TopCNum < 16 Then
            IntLeftTreey = 45
            IntLeftTreex = 60
        End If
        If varaiables.cahcePsFamid1TopCNum > 15 And varaiables.cahcePsFamid1TopCNum < 17 Then
            IntLeftTreey = 40
            IntLeftTreex = 55
        End If
        If varaiables.cahcePsFamid1TopCNum > 16 And varaiables.cahcePsFamid1TopCNum < 18 Then
            IntLeftTreey = 35
            IntLeftTreex = 50
        End If
        If varaiables.cahcePsFamid1TopCNum > 17 And varaiables.cahcePsFamid1TopCNum < 19 Then
            IntLeftTreey = 30
            IntLeftTreex = 45
        End If
        If varaiables.cahcePsFamid1TopCNum > 18 Then
            IntLeftTreey = 25
            IntLeftTreex = 40
        End If

        Dim centerLeftC As Integer
        ' Assigning the half to an Integer rounds to even: 5 siblings give 2, 6 give 3, and 7 give
        ' 4 because 3.5 rounds up.
        centerLeftC = varaiables.cahcePsFamid1TopCNum / 2

        ' Slot positions fall as the index rises, each step being the photo width plus a 5-point
        ' gap, so slot 1 is rightmost. From the selected slot on, leftidtempx stays at 120 minus
        ' the width, which shifts that slot and every later one further left. Example: 4 siblings,
        ' width 80 and selected slot 2 give 360, 235, 150 and 65.
        For intLoop1 = 1 To 24

            If intLoop1 = varaiables.SearchUserIdCNumber Then

                leftidtempx = 120 - IntLeftTreey
                varaiables.TreeBrosLocation(intLoop1) = 360 - leftidtempx + (5 + IntLeftTreey) * (centerLeftC - intLoop1 - 1)
                intLeftTree2x = 360 - leftidtempx + (5 + IntLeftTreey) * (centerLeftC - intLoop1 - 1)
            Else
                varaiables.TreeBrosLocation(intLoop1) = 360 - leftidtempx + (5 + IntLeftTreey) * (centerLeftC - intLoop1 - 1)
            End If
        Next
        ' Starx starts at 0, so the search below only records a minimum that is negative.
        GoTo SuobbbFind

SuobbbShift:
        ' All 24 slots are shifted, including those beyond the sibling count that the minimum
        ' search did not look at.
        For intloop = 1 To 24
            varaiables.TreeBrosLocation(intloop) = varaiables.TreeBrosLocation(intloop) - Starx
            If intloop = varaiables.SearchUserIdCNumber Then
                intLeftTree2x = varaiables.TreeBrosLocation(intloop)
            End If
        Next
        GoTo SuobbbOut
SuobbbFind:
        ' The most negative left edge among the siblings (slots 1 to the family's child count) sets
        ' the shift. Subtracting it puts that slot at 0; in the example every slot moves right by
        ' 20.
        For intLoop1 = 1 To varaiables.cahcePsFamid1TopCNum

            If varaiables.TreeBrosLocation(intLoop1) < Starx Then
                Starx = varaiables.TreeBrosLocation(intLoop1)
            End If
        Next
        If Starx < 0 Then GoTo SuobbbShift

        ' Reached only when no sibling's slot is negative. Starx is then 0, so this pass just
        ' records the selected slot's left edge.
        For intloop = 1 To 24
            varaiables.TreeBrosLocation(intloop) = varaiables.TreeBrosLocation(intloop) - Starx
            If intloop = varaiables.SearchUserIdCNumber Then
                intLeftTree2x = varaiables.TreeBrosLocation(intloop)
            End If
        Next
SuobbbOut:
        Dim cellHeitgth1 As Integer
        cellHeitgth1 = 140

        ' The row index within 20 to 44 does not affect placement: a path in any of these rows is
        ' drawn at its column's slot position. The selected column gets a 140 by 180 photo at top
        ' 160; every other column gets the count-dependent size at top 240.
        For intloop = 20 To 44
            For intLoop1 = 1 To 24
                If varaiables.PsloadUserPics(intloop, intLoop1) <> "" Then
                    If intLoop1 = varaiables.SearchUserIdCNumber Then
                        oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(intloop, intLoop1), False, True, varaiables.TreeBrosLocation(intLoop1), 160, cellHeitgth1, 180)
                    Else
                        oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(intloop, intLoop1), False, True, varaiables.TreeBrosLocation(intLoop1), 240, IntLeftTreey, IntLeftTreex)

                    End If
                Else

                End If

            Next
        Next

        Dim centerChildC As Integer
        Dim minixxx, minitempx16, minitempx17 As Integer
        Dim MidChildLeftTree As Integer

        ' Rounds the half up, so 4 children give 2 and 5 give 3.
        If Int(varaiables.cahcePsFamid1UnderCNum / 2) = varaiables.cahcePsFamid1UnderCNum / 2 Then
            centerChildC = varaiables.cahcePsFamid1UnderCNum / 2
        Else
            centerChildC = Int(varaiables.cahcePsFamid1UnderCNum / 2) + 1
        End If

        ' Below 9 children the photo is 80 by 100. From 9 on, each later test also checks an upper
        ' bound on the sibling count, and the last test that holds sets the size. If none holds,
        ' the size chosen for the sibling row stays.
        If varaiables.cahcePsFamid1UnderCNum < 9 Then
            IntLeftTreey = 80
            IntLeftTreex = 100
        End If

        If varaiables.cahcePsFamid1UnderCNum > 8 And varaiables.cahcePsFamid1TopCNum < 10 Then
            IntLeftTreey = 75
            IntLeftTreex = 95
        End If
        If varaiables.cahcePsFamid1UnderCNum > 9 And varaiables.cahcePsFamid1TopCNum < 11 Then
            IntLeftTreey = 70
            IntLeftTreex = 90
        End If
        If varaiables.cahcePsFamid1UnderCNum > 10 And varaiables.cahcePsFamid1TopCNum < 12 Then
            IntLeftTreey = 65
            IntLeftTreex = 85
        End If
        If varaiables.cahcePsFamid1UnderCNum > 11 And varaiables.cahcePsFamid1TopCNum < 13 Then
            IntLeftTreey = 60
            IntLeftTreex = 80
        End If
        If varaiables.cahcePsFamid1UnderCNum > 12 And varaiables.cahcePsFamid1TopCNum < 14 Then
            IntLeftTreey = 55
            IntLeftTreex = 70
        End If
        If varaiables.cahcePsFamid1UnderCNum > 13 And varaiables.cahcePsFamid1TopCNum < 15 Then
            IntLeftTreey = 50
            IntLeftTreex = 65
        End If
        If varaiables.cahcePsFamid1UnderCNum > 14 And varaiables.cahcePsFamid1TopCNum < 16 Then
            IntLeftTreey = 45
            IntLeftTreex = 60
        End If
        If varaiables.cahcePsFamid1UnderCNum > 15 And varaiables.cahcePsFamid1TopCNum < 17 Then
            IntLeftTreey = 40
            IntLeftTreex = 55
        End If
        If varaiables.cahcePsFamid1UnderCNum > 16 And varaiables.cahcePsFamid1TopCNum < 18 Then
            IntLeftTreey = 35
            IntLeftTreex = 50
        End If
        If varaiables.cahcePsFamid1UnderCNum > 17 And varaiables.cahcePsFamid1TopCNum < 19 Then
            IntLeftTreey = 30
            IntLeftTreex = 45
        End If
        If varaiables.cahcePsFamid1UnderCNum > 18 And varaiables.cahcePsFamid1TopCNum < 20 Then
            IntLeftTreey = 25
            IntLeftTreex = 40
        End If

        For intLoop1 = 1 To varaiables.cahcePsFamid1UnderCNum
            ' Uses the same spacing as the sibling row, with no enlarged slot: 4 children at width
            ' 80 give 360, 275, 190 and 105.
            varaiables.TreeChildLocation(intLoop1) = 360 + (5 + IntLeftTreey) * (centerChildC - intLoop1 - 1)
        Next

        ' The first negative slot found, if any, sends control to iic4 with its value in minixxx;
        ' otherwise control falls into iiiic1.
        For intLoop1 = 1 To varaiables.cahcePsFamid1UnderCNum
            If varaiables.TreeChildLocation(intLoop1) < 0 Then
                minixxx = varaiables.TreeChildLocation(intLoop1)
                GoTo iic4
            End If
        Next
iiiic1:
        ' Repeats through iiiic2, adding 10 to every child slot on each pass, until the center
        ' slot is no longer below MidChildLeftTree - 50, then leaves for iiiic9.
        For intLoop1 = 1 To varaiables.cahcePsFamid1UnderCNum
            If varaiables.TreeChildLocation(centerChildC) < MidChildLeftTree - 50 Then
                minitempx16 = 10
                GoTo iiiic2
            End If
            GoTo iiiic9
        Next
iiiic0:

        For intLoop1 = 1 To varaiables.cahcePsFamid1UnderCNum
            If varaiables.TreeChildLocation(centerChildC) < MidChildLeftTree + 50 Then
                minitempx17 = 10
                GoTo iiiic3
            End If
            GoTo iiiic9
        Next
        GoTo iiiic9
iic4:
        For intLoop1 = 1 To varaiables.cahcePsFamid1UnderCNum
            varaiables.TreeChildLocation(intLoop1) = varaiables.TreeChildLocation(intLoop1) - minixxx
            GoTo iiiic9
        Next
iiiic2:

        For intLoop1 = 1 To varaiables.cahcePsFamid1UnderCNum
            varaiables.TreeChildLocation(intLoop1) = varaiables.TreeChildLocation(intLoop1) + minitempx16

        Next
        GoTo iiiic1
iiiic3:

        For intLoop1 = 1 To varaiables.cahcePsFamid1UnderCNum
            varaiables.TreeChildLocation(intLoop1) = varaiables.TreeChildLocation(intLoop1) - minitempx17

        Next
        GoTo iiiic0
iiiic9:

        Dim intDownPicCountNum As Integer

        intDownPicCountNum = varaiables.cahcePsFamid1UnderCNum
        Dim intDownPicHeight As Double
        Dim intDownPicWidth As Double

        ' Example with 8 children: width 85.5, gap 4.275, height 111.15, top (180 - 111.15) / 3 =
        ' 22.95. Fewer than 5 children are sized as 5 (136.8 wide, 177.84 high), so a photo stays
        ' inside the 180-point top row.
        intDownPicWidth = ddWidth / Math.Max(intDownPicCountNum, 5)
        intDownPicWidth = intDownPicWidth * 0.95
        Dim intDownYX As Double

        intDownYX = intDownPicWidth * 0.05

        ' Photos are 1.3 times as high as they are wide. The top position leaves one third of the
        ' band's spare height above the photos.
        intDownPicHeight = intDownPicWidth * 1.3
        Dim intDownPicY As Double

        intDownPicY = (ddHeight / 3 - intDownPicHeight) / 3
        If intDownPicCountNum > 0 Then
            vxTopX = ddWidth - intDownPicWidth * intDownPicCountNum
        End If

        Dim intDownNumx As Integer
        Dim intDownNumx1 As Integer

        intDownNumx = 0
        intDownNumx1 = 0



        ' intDownNumx1 counts child photos across all rows 45 to 70 in row-then-column order. Only
        ' the first intDownPicCountNum paths found in columns 1 to 20 are drawn, whatever rows
        ' they sit in.
        For intloop = 45 To 70
            For intLoop1 = 1 To 24
                If varaiables.PsloadUserPics(intloop, intLoop1) <> "" Then
                    If intLoop1 < 21 Then
                        If varaiables.TreeR2L = True Then
                            ' Right to left, the first photo found gets position n and the last
                            ' gets position 1. Position k starts at gap * k + width * (k - 1).
                            ' With 8 children, k = 1 starts at 4.275 and k = 8 at 632.7, ending at
                            ' 718.2.
                            intDownNumx = intDownPicCountNum - intDownNumx1
                            intDownNumx1 = intDownNumx1 + 1

                            If intDownNumx1 <= intDownPicCountNum Then
                                oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(intloop, intLoop1), False, True, intDownYX * intDownNumx + intDownPicWidth * (intDownNumx - 1), _
                                                         intDownPicY, intDownPicWidth, intDownPicHeight)
                            End If
                        Else
                            intDownNumx1 = intDownNumx1 + 1
                            If intDownNumx1 <= intDownPicCountNum Then
                                oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(intloop, intLoop1), False, True, intDownYX * intDownNumx1 + intDownPicWidth * (intDownNumx1 - 1), _
                                                         intDownPicY, intDownPicWidth, intDownPicHeight)
                            End If
                        End If
                    End If
                    ' The parent in column SearchUserIdParentNumber is skipped when he is drawn
                    ' among his siblings above. TreeR2L swaps which remaining parent goes to which
                    ' position.
                    If (intLoop1 = 21 Or intLoop1 = 22) And intLoop1 = varaiables.SearchUserIdParentNumber And varaiables.cahcePsFamid1Top <> 0 Then
                        ' Jumps to the end of the column loop, so that parent's photo is drawn at
                        ' neither parent position. TreeIXp1 and TreeIXp2 are stored on varaiables,
                        ' so they keep their values after the call.
                        GoTo ParentPicNext
                    ElseIf varaiables.TreeR2L = True Then
                        varaiables.TreeIXp1 = 21
                        varaiables.TreeIXp2 = 22
                    Else
                        varaiables.TreeIXp1 = 22
                        varaiables.TreeIXp2 = 21
                    End If
                    ' Columns 23 and 24 match neither parent test and are not child columns, so
                    ' their paths in rows 45 to 70 are never drawn.
                    If intLoop1 = varaiables.TreeIXp1 Then
                        ' Left is 720 / 2 - 120 + 10 + 140 = 390 and top is 540 / 23, about 23.5.
                        ' The size is 120 by 160.
                        oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(intloop, intLoop1), False, True, ddWidth / 2 - ddheight1 + 10 + cellHeitgth1, ddHeight / 23, _
                                                     ddheight1, ddwidth1)

                    End If
                    If intLoop1 = varaiables.TreeIXp2 Then
                        ' Left is 360 - 10 + 140 = 490 and top is 180, so this parent sits 100
                        ' points right of the other and lower on the slide, at the same 120 by 160
                        ' size.
                        oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(intloop, intLoop1), False, True, ddWidth / 2 - 10 + cellHeitgth1, ddHeight / 3, _
                                                     ddheight1, ddwidth1)

                    End If
                End If
ParentPicNext:
            Next
        Next
    End Sub

End Class
