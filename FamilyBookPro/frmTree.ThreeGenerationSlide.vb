' Builds a PowerPoint slide showing a family tree of pictures, and lets the user choose a
' background image and open a list form. set20 starts PowerPoint through late binding and adds one
' blank slide. It then places pictures from the shared PsloadUserPics array: first fixed slots,
' then a row of siblings, then a row of children. Sibling and child x positions are kept in
' TreeBrosLocation and TreeChildLocation. BtnChooseStartupFam_Click must run before set20 for a
' background to appear, because set20 uses BackgoundPicSelect once and then clears it. frmListShow
' shows Frmlist modally, right-to-left for Hebrew or for English with aLangRtl set.
Imports Microsoft.Win32
Imports OleDb
Imports WMPLib
Imports System.text
Imports Microsoft.Office.Interop
Imports System.Drawing.Drawing2D
Imports System.threading
Imports System.Management

Partial Public Class frmTree
    Inherits System.Windows.Forms.Form

    Private Sub set20()

        Dim MinBro As Integer
        Dim add As Integer
        Dim PSStartDown As Integer

        Dim UpOrDwone As Integer
        Dim DwonOrUpone As Integer
        Dim ChildRow As Integer

        Dim LoadRowUpChild, LoadRowDownChild As Integer
        Dim HigtPic, WidthPic As Integer
        Dim UpAdd As Integer
        Dim ADD0, ADD1 As Integer

        Dim ROWSdownTotalCNum As Integer
        Dim UserBroLoc As Integer
        Dim UserBaseLoc As Integer

        Dim PowerPointApp As Object

        ' CreateObject binds late, so every PowerPoint call below is resolved at run time. Making
        ' the application visible lets the user watch the slide being built.
        PowerPointApp = CreateObject("PowerPoint.Application")

        ' Create a presentation.

        PowerPointApp.Visible = True

        Dim oPres As Object
        Dim oSlide1 As Object


        oPres = PowerPointApp.Presentations.Add(True)

        ' Layout 12 is PowerPoint's blank layout, and the new slide is added after any existing
        ' ones.
        oSlide1 = oPres.Slides.Add(oPres.Slides.Count + 1, 12)

        If BackgoundPicSelect <> "" Then

            With oSlide1.Shapes
                ' The background picture is inserted first, so every picture added later sits
                ' above it in z-order.
                .AddPicture(BackgoundPicSelect, False, True, 0, 0, 720, 540)
            End With


            ' Clearing the path means the background applies to this one slide until the user
            ' picks an image again.
            BackgoundPicSelect = ""

        End If
        ' When cahcePsFamid1Under is 0, every row that uses PSStartDown moves up 40 points. The
        ' children row at y 20 does not use it.
        If cahcePsFamid1Under = 0 Then

            PSStartDown = 40

        Else

            PSStartDown = 0

        End If

        'add tree father
        'family tree 
        LoadRowUpChild = 270 - PSStartDown
        LoadRowDownChild = 405 - PSStartDown

        'add/stract Father & mother
        If PsloadUserPics(2, 0) = "" Then

        Else

            With oSlide1.Shapes
                ' Column 0 holds fixed slots at 100 by 125 points. Slots 2 and 3 go in the upper
                ' row at x 380 and 260. Slots 4 to 7 go in the lower row at x 540, 420, 220 and
                ' 100.
                .AddPicture(PsloadUserPics(2, 0), False, True, 380, LoadRowUpChild, 100, 125)
            End With

        End If

        'add/stract Father & mother
        If PsloadUserPics(3, 0) = "" Then

        Else

            With oSlide1.Shapes
                .AddPicture(PsloadUserPics(3, 0), False, True, 260, LoadRowUpChild, 100, 125)
            End With

        End If

        'add/stract Father & mother
        If PsloadUserPics(4, 0) = "" Then

        Else
            With oSlide1.Shapes
                .AddPicture(PsloadUserPics(4, 0), False, True, 540, LoadRowDownChild, 100, 125)
            End With
        End If

        'add/stract Father & mother
        If PsloadUserPics(5, 0) = "" Then

        Else
            With oSlide1.Shapes
                .AddPicture(PsloadUserPics(5, 0), False, True, 420, LoadRowDownChild, 100, 125)
            End With
        End If


        'add/stract Father & mother
        If PsloadUserPics(6, 0) = "" Then

        Else
            With oSlide1.Shapes
                .AddPicture(PsloadUserPics(6, 0), False, True, 220, LoadRowDownChild, 100, 125)
            End With
        End If


        'add/stract Father & mother

        If PsloadUserPics(7, 0) = "" Then

        Else
            With oSlide1.Shapes
                .AddPicture(PsloadUserPics(7, 0), False, True, 100, LoadRowDownChild, 100, 125)
            End With
        End If


        UpAdd = 0

        ' Sibling and child pictures shrink as the sibling count grows: 50x70 below 12, down to
        ' 30x40 above 17. These are the only sizes set, so any count fits one tier.
        If cahcePsFamid1TopCNum < 12 Then

            WidthPic = 50
            HigtPic = 70

        End If
        If cahcePsFamid1TopCNum > 11 And cahcePsFamid1TopCNum < 14 Then

            WidthPic = 45
            HigtPic = 60

        End If
        If cahcePsFamid1TopCNum > 13 And cahcePsFamid1TopCNum < 16 Then

            WidthPic = 40
            HigtPic = 55

        End If
        If cahcePsFamid1TopCNum > 15 And cahcePsFamid1TopCNum < 18 Then

            WidthPic = 35
            HigtPic = 55

        End If

        If cahcePsFamid1TopCNum > 17 Then

            WidthPic = 30
            HigtPic = 40

        End If

        'add i to bases line

        ROWSdownTotalCNum = cahcePsFamid1TopCNum / 2

        ' The Integer assignment above rounds to even, so 7 siblings give 4 and 5 give 2. Each
        ' slot steps 5 + WidthPic further left, counting from x 360.
        For DwonOrUpone = 1 To 24 ' rows family


            If DwonOrUpone = SearchUserIdCNumber Then

                ' The user's picture is 120 wide instead of WidthPic. From the user's slot on,
                ' UpAdd moves entries left by the difference. With WidthPic 50, a half-count of 4
                ' and the user in slot 2, slot 1 sits at 470, the user at 345 (spanning to 465)
                ' and slot 3 at 290.
                UpAdd = 120 - WidthPic

                TreeBrosLocation(DwonOrUpone) = 360 - UpAdd + (5 + WidthPic) * (ROWSdownTotalCNum - DwonOrUpone - 1)

                UserBroLoc = 360 - UpAdd + (5 + WidthPic) * (ROWSdownTotalCNum - DwonOrUpone - 1)

            Else
                TreeBrosLocation(DwonOrUpone) = 360 - UpAdd + (5 + WidthPic) * (ROWSdownTotalCNum - DwonOrUpone - 1)
            End If

        Next

        GoTo Check0Down

GotoUpStart222:

        For DwonOrUpone = 1 To 24

            ' MinBro is negative here, so subtracting it moves every slot right by the same amount
            ' and keeps the gaps.
            TreeBrosLocation(DwonOrUpone) = TreeBrosLocation(DwonOrUpone) - MinBro

            If DwonOrUpone = SearchUserIdCNumber Then

                UserBroLoc = TreeBrosLocation(DwonOrUpone)

            End If

        Next

        GoTo 8888

Check0Down:

        ' The most negative position among the family's siblings (slots 1 to its child count) is
        ' taken as MinBro, and subtracting it shifts every entry right so that one lands at 0 and no
        ' sibling stays left of the slide.
        For DwonOrUpone = 1 To 24
            If TreeBrosLocation(DwonOrUpone) < MinBro And DwonOrUpone <= cahcePsFamid1TopCNum Then

                MinBro = TreeBrosLocation(DwonOrUpone)

            End If
        Next
        If MinBro < 0 Then GoTo GotoUpStart222


        ' This is reached only when no sibling's position was negative, so MinBro is still 0 here
        ' and positions stay as they are; the pass just records UserBroLoc.
        For DwonOrUpone = 1 To 24

            TreeBrosLocation(DwonOrUpone) = TreeBrosLocation(DwonOrUpone) - MinBro

            If DwonOrUpone = SearchUserIdCNumber Then

                UserBroLoc = TreeBrosLocation(DwonOrUpone)

            End If

        Next

8888:
        ' Any row from 20 to 44 that has a picture in a slot is drawn at that slot's x. The user's
        ' picture is 120x160 and sits 90 points above the sibling row.
        For UpOrDwone = 20 To 44 ' rows family

            For DwonOrUpone = 1 To 24

                If PsloadUserPics(UpOrDwone, DwonOrUpone) = "" Then

                ElseIf DwonOrUpone = SearchUserIdCNumber Then

                    With oSlide1.Shapes
                        .AddPicture(PsloadUserPics(UpOrDwone, DwonOrUpone), False, True, TreeBrosLocation(DwonOrUpone), 100 - PSStartDown, 120, 160)
                    End With

                Else

                    With oSlide1.Shapes
                        .AddPicture(PsloadUserPics(UpOrDwone, DwonOrUpone), False, True, TreeBrosLocation(DwonOrUpone), 190 - PSStartDown, WidthPic, HigtPic)
                    End With

                End If

            Next

        Next

        ' Rounds the child count up, so 5 children give 3 and 4 give 2.
        If Int(cahcePsFamid1UnderCNum / 2) = cahcePsFamid1UnderCNum / 2 Then

            ROWSdownTotalCNum = cahcePsFamid1UnderCNum / 2
        Else

            ROWSdownTotalCNum = Int(cahcePsFamid1UnderCNum / 2) + 1
        End If

        'add i to bases line
        For DwonOrUpone = 1 To cahcePsFamid1UnderCNum

            ' With WidthPic 50 and 3 children, children 1 to 3 land at 415, 360 and 305.
            TreeChildLocation(DwonOrUpone) = 360 + (5 + WidthPic) * (ROWSdownTotalCNum - DwonOrUpone - 1)


        Next


        For DwonOrUpone = 1 To cahcePsFamid1UnderCNum

            ' The first negative entry in slot order becomes add. Subtracting it at label 666666
            ' moves that entry to 0 and all the others by the same amount.
            If TreeChildLocation(DwonOrUpone) < 0 Then

                add = TreeChildLocation(DwonOrUpone)

                GoTo 666666

            End If

        Next


Goto777777:
        For DwonOrUpone = 1 To cahcePsFamid1UnderCNum

            ' UserBaseLoc is never assigned in this method, so it holds 0 here. The loop body
            ' always leaves on its first pass, which makes this a single test of the middle
            ' child's x.
            If TreeChildLocation(ROWSdownTotalCNum) < UserBaseLoc - 50 Then
                'set amake reset bases
                ADD0 = 10
                GoTo Check60
            End If

            GoTo 88888

        Next

Check70:

        For DwonOrUpone = 1 To cahcePsFamid1UnderCNum

            If TreeChildLocation(ROWSdownTotalCNum) < UserBaseLoc + 50 Then
                'set amake reset bases
                ADD1 = 10
                GoTo Check80
            End If

            GoTo 88888

        Next

        GoTo 88888


666666:

        For DwonOrUpone = 1 To cahcePsFamid1UnderCNum

            TreeChildLocation(DwonOrUpone) = TreeChildLocation(DwonOrUpone) - add

        Next

        GoTo 88888

Check60:

        For DwonOrUpone = 1 To cahcePsFamid1UnderCNum

            ' Moves all children 10 points right and tests again, repeating until the middle child
            ' is no longer left of UserBaseLoc - 50.
            TreeChildLocation(DwonOrUpone) = TreeChildLocation(DwonOrUpone) + ADD0

        Next

        'reset to check areLocat < 0

        GoTo Goto777777

Check80:

        For DwonOrUpone = 1 To cahcePsFamid1UnderCNum

            TreeChildLocation(DwonOrUpone) = TreeChildLocation(DwonOrUpone) - ADD1

        Next

        GoTo Check70

88888:

        ' Child pictures in rows 45 to 70 are drawn in the top band at y 20, using the sibling
        ' picture size.
        For ChildRow = 45 To 70

            For DwonOrUpone = 1 To 24

                If PsloadUserPics(ChildRow, DwonOrUpone) = "" Then

                Else

                    If DwonOrUpone < 21 Then
                        'add=100 => small little childs adults < than big 50 year. old.

                        With oSlide1.Shapes
                            .AddPicture(PsloadUserPics(ChildRow, DwonOrUpone), False, True, TreeChildLocation(DwonOrUpone), 20, WidthPic, HigtPic)
                        End With

                    End If

                    ' pp_StrUserMin selects slot 21 or slot 22 as the picture placed in the user's
                    ' row. It goes 125 points right of the user's x, which is the user's 120 width
                    ' plus a 5 point gap.
                    If DwonOrUpone = 21 And pp_StrUserMin = 0 Then
                        'retrin user

                        With oSlide1.Shapes
                            .AddPicture(PsloadUserPics(ChildRow, DwonOrUpone), False, True, UserBroLoc + 120 + 5, 100 - PSStartDown, WidthPic, HigtPic)

                        End With

                    End If

                    If DwonOrUpone = 22 And pp_StrUserMin = 1 Then
                        'retrin user

                        With oSlide1.Shapes
                            .AddPicture(PsloadUserPics(ChildRow, DwonOrUpone), False, True, UserBroLoc + 120 + 5, 100 - PSStartDown, WidthPic, HigtPic)

                        End With

                    End If

                End If

            Next

        Next

    End Sub

    Private Sub frmListShow()
        Dim Frm As Frmlist = My.Forms.Frmlist

        ' Right-to-left applies for Hebrew, or for English when aLangRtl is set. Every other
        ' language gets left-to-right.
        If aLang = "Heb" Or (aLang = "Eng" And aLangRtl) Then
            Frm.RightToLeft = RightToLeft.Yes
        Else
            Frm.RightToLeft = RightToLeft.No
        End If
        Frm.ShowDialog()
        ' This clears only the local reference. The default instance held by My.Forms is not
        ' affected.
        Frm = Nothing

    End Sub

    Private Sub BtnChooseStartupFam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChooseStartupFam.Click
        Dim fileName As String

        With OpnFiles
            .Filter = "Image Files(*.bmp;*.png;*.jpeg;*.gif)|*.bmp;*.png;*.gif;*.jpeg;*.jpg;"
            .Title = "Select Image Files"
        End With
        Dim choice As DialogResult
        choice = OpnFiles.ShowDialog()
        If choice = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' If several files are selected, each one overwrites the previous, so the last file is
        ' both previewed and used as the background.
        For Each fileName In OpnFiles.FileNames 'go through each files

            PictureBox1.ImageLocation = fileName

            BackgoundPicSelect = fileName

        Next

    End Sub
End Class
