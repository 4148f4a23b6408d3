' Builds a one-slide PowerPoint presentation through late-bound automation, with an optional
' full-slide background picture. The photos in PsloadUserPics slots 1 to 20 (rows 45 to 70) are
' laid out as one evenly spaced row in the upper half of the slide. Slots 21 and 22 are placed as
' two larger boxes side by side in the lower half.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports Microsoft.Win32

Partial Public Class frmTree
    Inherits System.Windows.Forms.Form

    Private Sub set5()

        Dim PowerPointApp As Object = CreateObject("PowerPoint.Application")
        PowerPointApp.Visible = True
        Dim MyPowerPoint As Object = PowerPointApp.Presentations.Add(True)
        Dim MyPowerSide As Object = MyPowerPoint.Slides.Add(MyPowerPoint.Slides.Count + 1, 12)


        Dim Slidey, Slidex As Integer
        ' Slidey is passed as widths and left offsets, and Slidex as heights and top offsets, so
        ' the slide is 720 by 540 points.
        Slidey = 720 : Slidex = 540
        '====================add background====================================
        If BackgoundPicSelect <> "" Then
            MyPowerSide.Shapes.AddPicture(BackgoundPicSelect, False, True, 0, 0, Slidey, Slidex)
            ' Clearing the shared path means a later slide gets no background unless one is chosen
            ' again.
            BackgoundPicSelect = ""
        End If

        Dim chaild, top1, Myspace As Double
        Dim MyPowX, Mybox As Integer
        Dim MyPowItem As Integer
        MyPowItem = cahcePsFamid1UnderCNum
        Mybox = (Slidex / 2) - 30
        MyPowX = Mybox * 0.8

        ' For example, with 4 pictures top1 starts at 178 and Myspace is 8.9. Rounding 712 minus
        ' 26.7 gives 685, and dividing by 4 gives a width of 171.25, so the widths and gaps fill
        ' 711.7 points.
        top1 = (Slidey / MyPowItem) - 2
        Myspace = top1 * 0.05
        top1 = (CLng(top1 * MyPowItem - Myspace * (MyPowItem - 1))) / MyPowItem
        chaild = top1 * 1.3
        ' The picture height is 1.3 times its width, capped by the upper-half box of 240 points.
        If chaild > Mybox Then chaild = Mybox * 0.95 : top1 = Mybox * 0.8

        Dim Ls, MyTop As Double
        Dim MyTopx As Integer
        ' Ls centres the pictures vertically within the upper half.
        Ls = ((Slidex / 2) - chaild) / 2
        MyTop = (Slidey - ((top1 * MyPowItem) + (Myspace * (MyPowItem - 1)))) / 2
        MyTopx = (Slidey - (top1 * MyPowItem))

        Dim MyDivision, ik, iix, i As Integer
        MyDivision = 0 : ik = 0

        For iix = 45 To 70
            For i = 1 To 24
                If PsloadUserPics(iix, i) = "" Then Continue For
                If i < 21 Then '(أنا وأخي)
                    If TreeR2L = True Then
                        ' For right-to-left trees the first picture found takes the rightmost
                        ' position and later ones move left.
                        MyDivision = MyPowItem - ik
                        ik = ik + 1
                        ' Pictures beyond the cached count are skipped.
                        If ik <= MyPowItem Then
                            MyPowerSide.Shapes.AddPicture(PsloadUserPics(iix, i), False, True, MyTop + ((Myspace * MyDivision) + (top1 * (MyDivision - 1))), Ls, top1, chaild)
                        End If
                    Else
                        ik = ik + 1
                        If ik <= MyPowItem Then
                            MyPowerSide.Shapes.AddPicture(PsloadUserPics(iix, i), False, True, MyTop + ((Myspace + top1) * (ik - 1)), Ls, top1, chaild)
                        End If
                    End If
                End If

                If TreeR2L = True Then

                    ' TreeR2L swaps which of slots 21 and 22 is drawn on the left.
                    TreeIXp1 = 21 : TreeIXp2 = 22
                Else
                    TreeIXp1 = 22 : TreeIXp2 = 21
                End If
                ' Each box is 192 by 240 points, 10 points from the centre line, starting 15
                ' points below mid-height.
                If i = TreeIXp1 Then MyPowerSide.Shapes.AddPicture(PsloadUserPics(iix, i), False, True, (Slidey / 2) - MyPowX - 10, (Slidex / 2) + 15, MyPowX, Mybox)
                If i = TreeIXp2 Then MyPowerSide.Shapes.AddPicture(PsloadUserPics(iix, i), False, True, (Slidey / 2) + 10, (Slidex / 2) + 15, MyPowX, Mybox)

            Next
        Next

    End Sub
End Class
