' Builds one PowerPoint slide of family photos through late-bound COM, reading photo paths and
' counts from the shared varaiables module and writing computed x positions back into its
' TreeBrosLocation and TreeChildLocation arrays. set16 opens a visible PowerPoint, adds a slide,
' and optionally stretches a background image over it. It then runs a chain of GoTo labels: it
' lays out sibling slots and shifts them right if any is negative, places the searched person's
' photo, and lays out child slots the same way. Last, it draws a top row of up to RawNum photos,
' two photos either side of the centre, and up to four photos on a lower row.
Partial Public Class frmTree
    Inherits Form

#Region "set to ppt16"
    Private Sub set16()
        '''''''設定ppt
        Dim oPPT = CreateObject("PowerPoint.Application")
        oPPT.Visible = True
        Dim oPres = oPPT.Presentations.Add(True)
        ' The slide is appended after any existing ones with layout 12; every position below
        ' assumes a 720 by 540 point page.
        Dim oSlide = oPres.Slides.Add(oPres.Slides.Count + 1, 12)
        Dim picwidth, picheight As Integer
        Dim mtopsl As Integer
        picheight = 540
        picwidth = 720

        '寬720mm*高540mm

        '-----背景顏色-----

        If varaiables.BackgoundPicSelect <> "" Then
            ' After the path come link-to-file False and save-with-document True, then left, top,
            ' width, height; it is added first so later pictures sit above it.
            oSlide.Shapes.AddPicture(varaiables.BackgoundPicSelect, False, True, 0, 0, picwidth, picheight)
            ' Clearing the shared path means the next call draws no background unless a caller
            ' sets it again.
            varaiables.BackgoundPicSelect = ""
        End If
        '---設定ppt結束-----

        Dim ColumnNum As Integer, RawNum As Integer, PicWidth1 As Integer, Poscount As Integer, PicHeight1 As Integer
        Dim Spans As Integer, PosAdd As Integer, PosSub As Integer
        Dim SpaceWidth1, SpaceWidth2, SpaceWidth3 As Double
        RawNum = varaiables.cahcePsFamid1UnderCNum - 1
        ' With picheight 540 this gives 150, and PicWidth1 becomes 120, the size used for the
        ' centre and lower-row photos.
        PicHeight1 = picheight / 3 - 30
        PicWidth1 = PicHeight1 * 0.8
        ' With UnderCNum 11, RawNum is 10, SpaceWidth1 72 then 68.4, SpaceWidth2 3.04, SpaceWidth3
        ' 88.92 and SpaceHeight1 about 30.36. Fewer than 5 columns are sized as 5 (136.8 wide,
        ' 177.84 high), so a photo stays inside the 180-point top row.
        SpaceWidth1 = picwidth / Math.Max(RawNum, 5)

        SpaceWidth1 *= 0.95
        SpaceWidth2 = SpaceWidth1 * 0.05
        SpaceWidth2 = SpaceWidth2 * 8 / 9
        SpaceWidth3 = SpaceWidth1 * 1.3
        Dim SpaceHeight1 = (picheight / 3 - SpaceWidth3) / 3
        ' Assigning a Double to an Integer rounds half to even, so a TopCNum of 5 gives 2 and 7
        ' gives 4.
        ColumnNum = varaiables.cahcePsFamid1TopCNum / 2
        Dim SerSite As Integer, SerSiteX As Integer, SerOffset As Integer, BrosPicSize As Integer

        ' SerOffset starts at 0 and is set only on reaching the searched slot, so earlier slots
        ' use base 360 and that slot and later ones use 360 - SerOffset; each higher slot sits (5
        ' + BrosPicSize) further left.
        For SerSite = 1 To 24
            If SerSite = varaiables.SearchUserIdCNumber Then
                SerOffset = 120 - BrosPicSize
                varaiables.TreeBrosLocation(SerSite) = 360 - SerOffset + (5 + BrosPicSize) * (ColumnNum - SerSite - 1) '第一行的位置
                '結婚
                SerSiteX = 360 - SerOffset + (5 + BrosPicSize) * (ColumnNum - SerSite - 1)
            Else
                varaiables.TreeBrosLocation(SerSite) = 360 - SerOffset + (5 + BrosPicSize) * (ColumnNum - SerSite - 1) '第一行的位置
            End If
        Next
        GoTo GoCheck
GoBack:
        For SerSite = 1 To 24
            varaiables.TreeBrosLocation(SerSite) = varaiables.TreeBrosLocation(SerSite) - Poscount

            If SerSite = varaiables.SearchUserIdCNumber Then
                '設定當前家庭座標點

                SerSiteX = varaiables.TreeBrosLocation(SerSite)

            End If
        Next
        GoTo GO2
GoCheck:
        ' Only the first negative position found becomes Poscount; subtracting it shifts every
        ' slot right by its size, e.g. -15 moves all by 15, and the result is not checked again.
        For SerSite = 1 To 24
            If varaiables.TreeBrosLocation(SerSite) < 0 Then
                Poscount = varaiables.TreeBrosLocation(SerSite)
                GoTo GoBack
            End If
        Next
        ' Reached only when no slot is negative, so Poscount is still 0, positions are unchanged
        ' and only SerSiteX is recorded.
        For SerSite = 1 To 24
            varaiables.TreeBrosLocation(SerSite) = varaiables.TreeBrosLocation(SerSite) - Poscount

            If SerSite = varaiables.SearchUserIdCNumber Then
                '設定當前家庭座標點

                SerSiteX = varaiables.TreeBrosLocation(SerSite)

            End If
        Next
        '以下for迴圈是因為使用長方形例如140*200相片時se1跟se2寬度只有70的問題
GO2:
        Dim Colcount As Integer
        ' Only the searched slot's photo is drawn, once per non-empty column from 20 to 44, at its
        ' sibling x, top 100, 120 by 160.
        For Colcount = 20 To 44
            For SerSite = 1 To 24
                If varaiables.PsloadUserPics(Colcount, SerSite) = "" Then
                ElseIf SerSite = varaiables.SearchUserIdCNumber Then

                    oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(Colcount, SerSite), False, True, varaiables.TreeBrosLocation(SerSite), 100, 120, 160)

                End If
            Next
        Next
        '以下for迴圈是因為使用長方形例如140*200相片時se1跟se2寬度只有70的問題
        If Int(varaiables.cahcePsFamid1UnderCNum / 2) = varaiables.cahcePsFamid1UnderCNum / 2 Then
            ColumnNum = varaiables.cahcePsFamid1UnderCNum / 2
        Else
            ColumnNum = Int(varaiables.cahcePsFamid1UnderCNum / 2) + 1
        End If

        For SerSite = 1 To varaiables.cahcePsFamid1UnderCNum
            varaiables.TreeChildLocation(SerSite) = 360 + (5 + BrosPicSize) * (ColumnNum - SerSite - 1)
        Next
        For SerSite = 1 To varaiables.cahcePsFamid1UnderCNum
            If varaiables.TreeChildLocation(SerSite) < 0 Then
                Poscount = varaiables.TreeChildLocation(SerSite)
                GoTo GoBack1
            End If
        Next
Goback3:
        For SerSite = 1 To varaiables.cahcePsFamid1UnderCNum
            ' The \ operator binds tighter than -, so the limit is mtopsl - 50; both branches
            ' leave the loop, so only the centre slot decides, and GoBack2 adds 10 to every child
            ' and returns until it reaches the limit.
            If varaiables.TreeChildLocation(ColumnNum) < mtopsl - 100 \ 2 Then
                PosAdd = 10
                GoTo GoBack2
            Else
                GoTo GoPoscount
            End If
        Next
GoBack4:
        For SerSite = 1 To varaiables.cahcePsFamid1UnderCNum
            ' Mirror of the check above: GoBack5 subtracts 10 and returns here until the centre
            ' slot is at least mtopsl + 50.
            If varaiables.TreeChildLocation(ColumnNum) < mtopsl + 100 \ 2 Then
                PosSub = 10
                GoTo GoBack5
            Else
                GoTo GoPoscount
            End If
        Next
        GoTo GoPoscount
GoBack1:
        For SerSite = 1 To varaiables.cahcePsFamid1UnderCNum
            varaiables.TreeChildLocation(SerSite) = varaiables.TreeChildLocation(SerSite) - Poscount
        Next
        GoTo GoPoscount
GoBack2:
        For SerSite = 1 To varaiables.cahcePsFamid1UnderCNum
            varaiables.TreeChildLocation(SerSite) = varaiables.TreeChildLocation(SerSite) + PosAdd
        Next
        GoTo GoBack3
GoBack5:
        For SerSite = 1 To varaiables.cahcePsFamid1UnderCNum
            varaiables.TreeChildLocation(SerSite) = varaiables.TreeChildLocation(SerSite) - PosSub
        Next
        GoTo GoBack4
GoPoscount:
        ' Spans is never reset between columns, so it counts top-row photos across all columns 45
        ' to 70, and photos past RawNum are skipped.
        For Colcount = 45 To 70
            For SerSite = 1 To 24
                Dim rnumber As Integer
                If varaiables.PsloadUserPics(Colcount, SerSite) = "" Then

                Else
                    If SerSite < 21 Then
                        If varaiables.TreeR2L Then
                            ' Right to left: with RawNum 10, the first photo gets rnumber 10, left
                            ' 3.04*10 + 68.4*9 = 646, then 9 and so on down to 1.
                            rnumber = RawNum - Spans
                            Spans += 1
                            If Spans <= RawNum Then
                                oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(Colcount, SerSite), False, True, SpaceWidth2 * rnumber + SpaceWidth1 * (rnumber - 1), SpaceHeight1, SpaceWidth1, SpaceWidth3)
                            End If
                        Else
                            Spans += 1
                            If Spans <= RawNum Then
                                ' Left to right: Spans 1 gives left 3.04 and Spans 2 gives 74.48,
                                ' so photos are SpaceWidth2 apart.
                                oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(Colcount, SerSite), False, True, SpaceWidth2 * Spans + SpaceWidth1 * (Spans - 1), SpaceHeight1, SpaceWidth1, SpaceWidth3)
                            End If
                        End If
                        '重上面複製拉的長方形
                    End If
                    ' The shared TreeIXp1 and TreeIXp2 are rewritten for each non-empty photo;
                    ' TreeR2L swaps which of slots 21 and 22 goes left of centre.
                    If varaiables.TreeR2L Then
                        varaiables.TreeIXp1 = 21 '於CameraUserI function 給值
                        varaiables.TreeIXp2 = 22
                    Else
                        varaiables.TreeIXp1 = 22
                        varaiables.TreeIXp2 = 21
                    End If
                    If SerSite = varaiables.TreeIXp1 Then '因為第21跟22個人的頭像是呈現長方形排在下排左右兩家母親+父親
                        ' Left is 360 - 120 - 10 = 230 and top is 180, so with the photo at 370 a
                        ' 20-point gap is centred on the page.
                        oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(Colcount, SerSite), False, True, picwidth / 2 - PicWidth1 - 10, picheight / 3, PicWidth1, PicHeight1) '第一行的固定
                    End If
                    If SerSite = varaiables.TreeIXp2 Then '因為第21跟22個人的頭像是呈現長方形排在下排左右兩家母親+父親
                        oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(Colcount, SerSite), False, True, picwidth / 2 + 10, picheight / 3, PicWidth1, PicHeight1) '第一行的固定
                    End If
                End If
            Next
        Next
        '設定使用者自己頭像
        '設定使用者自己頭像
        '設定使用者自己頭像
        '設定使用者自己頭像
        '設定使用者自己頭像
        '設定使用者自己頭像
        If varaiables.PsloadUserPics(4, 0) = "" Then
        Else
            ' Lower-row photos share top PicHeight1 * 2 = 300 and size 120 by 150, at x 540, 420,
            ' 220 and 100; each is drawn only when its path is not empty.
            oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(4, 0), False, True, 540, PicHeight1 * 2, PicWidth1, PicHeight1) '第一行的固定
        End If
        '設定使用者自己頭像
        '顯示使用者上下及同父異母兄弟頭像
        '顯示使用者上下及同父異母兄弟頭像
        '顯示使用者上下及同父異母兄弟頭像
        '顯示使用者上下及同父異母兄弟頭像
        '顯示使用者上下及同父異母兄弟頭像
        '顯示使用者上下及同父異母兄弟頭像
        If varaiables.PsloadUserPics(5, 0) = "" Then
        Else
            oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(5, 0), False, True, 420, PicHeight1 * 2, PicWidth1, PicHeight1) '第一行的固定
        End If
        If varaiables.PsloadUserPics(6, 0) = "" Then
        Else
            oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(6, 0), False, True, 220, PicHeight1 * 2, PicWidth1, PicHeight1) '第一行的固定
        End If
        '顯示使用者上下及同父異母兄弟頭像
        '顯示使用者第一配偶及其同父異母兄弟頭像
        '顯示使用者第一配偶及其同父異母兄弟頭像
        '顯示使用者第一配偶及其同父異母兄弟頭像
        '顯示使用者第一配偶及其同父異母兄弟頭像
        '顯示使用者第一配偶及其同父異母兄弟頭像
        '顯示使用者第一配偶及其同父異母兄弟頭像
        If varaiables.PsloadUserPics(7, 0) = "" Then
        Else
            oSlide.Shapes.AddPicture(varaiables.PsloadUserPics(7, 0), False, True, 100, PicHeight1 * 2, PicWidth1, PicHeight1) '第一行的固定
        End If


    End Sub
#End Region
End Class
