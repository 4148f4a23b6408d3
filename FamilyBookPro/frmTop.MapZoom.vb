' Zooms and restyles a map of family cards and handles the map's colour, capture, save and
' button-state actions. The trackbar and the plus and minus buttons set ManualDrag and the mode
' string SetDorDownOrUp, then call trackNewVal, which sends control to trackNewValMap or
' trackNewValSeq depending on varaiables.SetSize. trackNewValMap walks the cards from tlpFamUp to
' tlpFamDown, rescales each one, and picks font sizes, visibility and row proportions from the
' card's pixel size. It stores the resulting geometry in the tlpFamRemLocation arrays, indexed by
' card and MapChangeNum. SaveMap later writes those arrays out as semicolon-separated lines, and
' SplitToMap splits such a line back into MapSplictStr.
Imports System
Imports System.Drawing
Imports System.Drawing.Bitmap
Imports System.Drawing.Point
Imports OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Math
Imports WMPLib
Imports System.IO
Imports System.IO.Path
Imports Microsoft.Win32
Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs SetDorDownOrUp set by the caller first ("Minus1", "Plus1", "non" or "LoadMap"). When
    ''' ManualDrag is True, the scaling block is skipped, so each card is only restyled and its
    ''' geometry is neither changed nor recorded.
    ''' </summary>
    Private Sub trackNewValMap()
        Dim k As Integer
        Dim W As Integer
        Dim h0 As Integer
        Dim w0 As Integer
        Dim DrawBaseMade As Single
        Dim newTrackbarValue As Single
        Dim lastTrackbarValue As Single = trckbarValue

        If Me.ManualDrag = False Then
            h0 = Me.PnlSet.Height
            w0 = Me.PnlSet.Width
            trckbarValue = Me.TrackBar2.Value
            ' At 10 or below the routine returns before any card is touched. trckbarValue is left
            ' as the raw integer, so the next call divides by that integer.
            If Me.TrackBar2.Value <= 10 Then
                Exit Sub
            End If
            ' The plus and minus buttons move the trackbar by 4, but the geometry factor is a
            ' fixed 0.9 or 1.1 regardless.
            If Me.SetDorDownOrUp = "Minus1" Then
                newTrackbarValue = 0.9
            End If
            If Me.SetDorDownOrUp = "Plus1" Then
                newTrackbarValue = 1.1
            End If
            ' Dragging from a stored 0.5 to 60 gives 60 / 100 / 0.5 = 1.2, so the geometry grows
            ' by 20 percent.
            If Me.SetDorDownOrUp = "non" Then
                newTrackbarValue = trckbarValue / 100 / lastTrackbarValue
            End If


            trckbarValue = trckbarValue / 100
            Me.TrackBar2.Value = trckbarValue * 100
            Me.PnlSetH = h0 * trckbarValue
            Me.PnlSetW = w0 * trckbarValue
            Me.PnlSetWL = ((Me.PnlSet.Width - Me.PnlSetW) / 2) * trckbarValue
            k = Me.tlpFamUp
            W = Me.tlpFamDown
        Else
            k = Me.tlpFamUp
            W = Me.tlpFamDown
        End If
        ' The range is the same whether or not a manual drag is active. In the drag path
        ' newTrackbarValue stays 0 and is replaced by the stored trckbarValue below.
        For i = k To W
            If Me.SetDorDownOrUp = "LoadMap" Then
                newTrackbarValue = 1
            Else
                ' Any mode other than the four known strings leaves the factor at 0, and this
                ' fallback then uses the trackbar fraction as the factor.
                If newTrackbarValue = 0 Then
                    newTrackbarValue = trckbarValue
                End If
            End If

            ' Both width and height must reach a step's threshold. A 1000 by 500 card fails the
            ' 999 by 529 step because of its height and lands on 856 by 453, giving 0.78. Anything
            ' under 285 by 151 gets 0.35.
            If Me.tlpFam(i).Width >= 1428 And Me.tlpFam(i).Height >= 756 Then
                DrawBaseMade = 1
            Else
                If Me.tlpFam(i).Width >= 1284 And Me.tlpFam(i).Height >= 679 Then
                    DrawBaseMade = 0.95
                Else
                    If Me.tlpFam(i).Width >= 1142 And Me.tlpFam(i).Height >= 604 Then
                        DrawBaseMade = 0.92
                    Else
                        If Me.tlpFam(i).Width >= 999 And Me.tlpFam(i).Height >= 529 Then
                            DrawBaseMade = 0.85
                        Else
                            If Me.tlpFam(i).Width >= 856 And Me.tlpFam(i).Height >= 453 Then
                                DrawBaseMade = 0.78
                            Else
                                If Me.tlpFam(i).Width >= 714 And Me.tlpFam(i).Height >= 378 Then
                                    DrawBaseMade = 0.65
                                Else
                                    If Me.tlpFam(i).Width >= 571 And Me.tlpFam(i).Height >= 302 Then
                                        DrawBaseMade = 0.52
                                    Else
                                        If Me.tlpFam(i).Width >= 428 And Me.tlpFam(i).Height >= 226 Then
                                            DrawBaseMade = 0.45
                                        Else
                                            If Me.tlpFam(i).Width >= 285 And Me.tlpFam(i).Height >= 151 Then
                                                DrawBaseMade = 0.4
                                            Else
                                                DrawBaseMade = 0.35

                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            Dim DrawBase As Single = DrawBaseMade


            ' The font is replaced only when the label's Name matches the per-card pattern. The
            ' size is the base font size times the step factor.
            If Me.lblParentNameX(i).Name = "lblParentName" & i Then
                Me.lblParentNameX(i).Font = New System.Drawing.Font("Tahoma", Me.lblParentNameXFontSize * DrawBase, System.Drawing.FontStyle.Bold)
            End If
            ' Only the 0.92, 0.95 and 1 steps show the date label. No step yields exactly 0.9, so
            ' this test and the >= 0.9 test below select the same cards.
            If DrawBaseMade > 0.9 Then
                If Me.lblParentDateX(i).Name = "lblParentDate" & i Then
                    Me.lblParentDateX(i).Font = New System.Drawing.Font("Tahoma", Me.lblParentDateXFontSize * DrawBase, System.Drawing.FontStyle.Bold)
                    Me.lblParentDateX(i).Visible = True
                End If
            Else
                Me.lblParentDateX(i).Visible = False
            End If
            Dim m = Me.TlpC(i).ColumnCount
            ' Large cards use a layout that keeps a small spacer row in TlpC and a 7 percent
            ' bottom row in TlpP. The smaller layout collapses these to 0 and 1 percent so the
            ' main rows get the space.
            If DrawBaseMade >= 0.9 Then
                For j = 0 To Me.tlpSet(i).RowCount - 1
                    If j = 0 Then
                        Me.tlpSet(i).RowStyles(j).SizeType = SizeType.Percent
                        Me.tlpSet(i).RowStyles(j).Height = 14
                    End If

                    If j = 1 Then
                        Me.tlpSet(i).RowStyles(j).SizeType = SizeType.Percent
                        Me.tlpSet(i).RowStyles(j).Height = 44
                    End If

                    If j = 2 Then
                        Me.tlpSet(i).RowStyles(j).SizeType = SizeType.Percent
                        Me.tlpSet(i).RowStyles(j).Height = 42
                    End If

                Next

                For j = 0 To Me.TlpT(i).RowCount - 1
                    With Me.TlpT(i).RowStyles(j)
                        If j = 0 Then
                            .SizeType = SizeType.Percent
                            .Height = 80
                        End If

                        If j = 1 Then
                            .SizeType = SizeType.Percent
                            .Height = 20
                        End If
                    End With
                Next

                For j = 0 To Me.TlpC(i).RowCount - 1
                    With Me.TlpC(i).RowStyles(j)
                        If j = 0 Then
                            .SizeType = SizeType.Percent
                            .Height = 85
                        End If

                        If j = 1 Then
                            .SizeType = SizeType.Percent
                            .Height = 5
                        End If

                        If j = 2 Then
                            .SizeType = SizeType.Percent
                            .Height = 15
                        End If
                    End With
                Next

                For j = 0 To Me.TlpP(i).RowCount - 1
                    With Me.TlpP(i).RowStyles(j)
                        If j = 0 Then
                            .SizeType = SizeType.Percent
                            .Height = 93
                        End If

                        If j = 1 Then
                            .SizeType = SizeType.Percent
                            .Height = 7
                        End If

                    End With
                Next
            Else

                For j = 0 To Me.tlpSet(i).RowCount - 1
                    If j = 0 Then
                        Me.tlpSet(i).RowStyles(j).SizeType = SizeType.Percent
                        Me.tlpSet(i).RowStyles(j).Height = 16
                    End If

                    If j = 1 Then
                        Me.tlpSet(i).RowStyles(j).SizeType = SizeType.Percent
                        Me.tlpSet(i).RowStyles(j).Height = 40
                    End If

                    If j = 2 Then
                        Me.tlpSet(i).RowStyles(j).SizeType = SizeType.Percent
                        Me.tlpSet(i).RowStyles(j).Height = 44
                    End If

                Next


                For j = 0 To Me.TlpT(i).RowCount - 1
                    With Me.TlpT(i).RowStyles(j)
                        If j = 0 Then
                            .SizeType = SizeType.Percent
                            .Height = 95
                        End If

                        If j = 1 Then
                            .SizeType = SizeType.Percent
                            .Height = 5
                        End If
                    End With
                Next

                ' Here trckbarValue is a fraction, so zooms below 70 percent give the caption row
                ' 25 percent instead of 20.
                For j = 0 To Me.TlpC(i).RowCount - 1
                    With Me.TlpC(i).RowStyles(j)
                        If Me.trckbarValue < 0.7 Then

                            If j = 0 Then
                                .SizeType = SizeType.Percent
                                .Height = 75
                            End If

                            If j = 1 Then
                                .SizeType = SizeType.Percent
                                .Height = 0
                            End If

                            If j = 2 Then
                                .SizeType = SizeType.Percent
                                .Height = 25
                            End If
                        Else
                            If j = 0 Then
                                .SizeType = SizeType.Percent
                                .Height = 80
                            End If

                            If j = 1 Then
                                .SizeType = SizeType.Percent
                                .Height = 0
                            End If

                            If j = 2 Then
                                .SizeType = SizeType.Percent
                                .Height = 20
                            End If
                        End If
                    End With
                Next

                For j = 0 To Me.TlpP(i).RowCount - 1
                    With Me.TlpP(i).RowStyles(j)
                        If j = 0 Then
                            .SizeType = SizeType.Percent
                            .Height = 99
                        End If

                        If j = 1 Then
                            .SizeType = SizeType.Percent
                            .Height = 1
                        End If

                    End With
                Next
            End If

            ' The first pass covers children 1 to m_StrChildNumX(i), and after the For loop p is
            ' one past pLast. With 5 children, p becomes 6, so slots 21 and 22 are styled on a
            ' second pass and p ends at 23, which exits. A count of 20 or more exits after the
            ' first pass.
            Dim pFirst As Integer = 1
            Dim pLast As Integer = Me.m_StrChildNumX(i)
            Dim p As Integer
            Do
                For p = pFirst To pLast
                    If Me.arrBtnX(p, i).Name = "Btn" & p & "," & i Then
                        Me.arrBtnX(p, i).Font = New System.Drawing.Font("Tahoma", Me.arrBtnXFontSize * DrawBaseMade, System.Drawing.FontStyle.Bold)
                    End If

                    ' Next buttons stay visible from the 0.85 step up, and child labels only from
                    ' the 0.92 step up.
                    If DrawBaseMade > 0.8 Then
                        ' This name pattern has no comma between the indices, unlike the button
                        ' and label patterns.
                        If Me.arrBtnNextX(p, i).Name = "arrBtnNextX" & p & i Then
                            Me.arrBtnNextX(p, i).Visible = True
                        End If
                    Else
                        Me.arrBtnNextX(p, i).Visible = False
                    End If

                    If Me.arrLblX(p, i).Name = "Lbl" & p & "," & i Then
                        If DrawBaseMade > 0.9 Then
                            Me.arrLblX(p, i).Visible = True
                        Else
                            Me.arrLblX(p, i).Visible = False
                        End If
                    End If
                Next
                If p > 20 Then
                    Exit Do
                End If
                pFirst = 21
                pLast = 22
            Loop
            Dim left As Integer
            Dim top As Integer
            Dim width As Integer
            Dim height As Integer

            ' When a map is loaded, saved geometry and colour for the current MapChangeNum step
            ' are applied as they are. An empty colour string falls back to LightSkyBlue;
            ' otherwise the string is parsed as an ARGB integer.
            If Me.SetDorDownOrUp = "LoadMap" Then
                left = Me.tlpFamRemLocationL(i, Me.MapChangeNum)
                top = Me.tlpFamRemLocationT(i, Me.MapChangeNum)
                width = Me.tlpFamRemLocationW(i, Me.MapChangeNum)
                height = Me.tlpFamRemLocationH(i, Me.MapChangeNum)

                Me.tlpFam(i).Size = New Size(width, height)
                Me.tlpFam(i).Location = New Size(left, top)
                If Me.tlpFamColor(i, MapChangeNum) = "" Then
                    Me.tlpFam(i).BackColor = Color.LightSkyBlue
                Else
                    Me.tlpFam(i).BackColor = Color.FromArgb(CInt(Me.tlpFamColor(i, MapChangeNum)))

                End If

            Else

                If Me.ManualDrag = False Then
                    ' A single card in range is centred in PnlSet at the target size. With a 1000
                    ' by 800 panel at 0.6, it is 600 by 480 at left 200 and top 160.
                    If W - k = 0 Then
                        left = (Me.PnlSet.Width - Me.PnlSetW) / 2
                        top = (Me.PnlSet.Height - Me.PnlSetH) / 2
                        width = Me.PnlSetW
                        height = Me.PnlSetH
                    Else
                        ' Current geometry is multiplied by the factor chosen above. With Minus1,
                        ' a panel at left 200 and width 400 moves to 180 and becomes 360 wide.
                        ' With "non" the factor is the new trackbar fraction over the last one.
                        left = (Me.tlpFam(i).Left * newTrackbarValue)
                        top = (Me.tlpFam(i).Top * newTrackbarValue)
                        width = (Me.tlpFam(i).Width * newTrackbarValue)
                        height = (Me.tlpFam(i).Height * newTrackbarValue)
                    End If
                    ' The new geometry is recorded under the current MapChangeNum step, which is
                    ' what SaveMap writes and what LoadMap restores.
                    Me.tlpFam(i).Size = New Size(width, height)
                    Me.tlpFam(i).Location = New Size(left, top)
                    Me.tlpFamRemLocationL(i, Me.MapChangeNum) = left
                    Me.tlpFamRemLocationT(i, Me.MapChangeNum) = top
                    Me.tlpFamRemLocationW(i, Me.MapChangeNum) = width
                    Me.tlpFamRemLocationH(i, Me.MapChangeNum) = height
                End If
            End If


        Next
        ' A shown map is marked as changed. CheckStatus runs whichever path was taken.
        If Me.MapStatus = "show" Then
            Me.MapStatus = "change"
        End If
        CheckStatus()
    End Sub
    Private Sub LblCurrentHebDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCurrentHebDate.Click

    End Sub

    Private Sub lblTodayHeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTodayHeb.Click

    End Sub

    Private Sub ChkOnClickGotoFamily_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkOnClickGotoFamily.CheckedChanged

    End Sub

    ''' <summary>
    ''' The counter advances once per tick. Every 60th tick it resets to 0 and points the embedded
    ''' browser at a counter page chosen by the user's licence value.
    ''' </summary>
    Private Sub TmrCheckWork_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrCheckWork.Tick

        Me.TmrCheckWorkS += 1
        If Me.TmrCheckWorkS >= 60 Then
            Me.TmrCheckWorkS = 0
            If varaiables.UserLicense = "MyFamily" Then
                Me.WebBrowser1.Navigate("http://downloads.example/familyBookSetup/Myfamilycount.htm")
            Else
                Me.WebBrowser1.Navigate("http://downloads.example/familyBookSetup/familyHourCount.htm")
            End If

        End If
    End Sub

    ''' <summary>
    ''' A drag uses the ratio mode, so the geometry follows the trackbar position relative to the
    ''' previous one.
    ''' </summary>
    Private Sub TrackBar2_Scroll_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        Me.ManualDrag = False
        Me.SetDorDownOrUp = "non"
        trackNewVal()
    End Sub

    Private Sub BtnValueUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Only "Seq" and "Map" lead to a redraw; any other SetSize value does nothing.
    ''' </summary>
    Private Sub trackNewVal()
        If varaiables.SetSize = "Seq" Then
            trackNewValSeq()
        End If
        If varaiables.SetSize = "Map" Then
            trackNewValMap()
        End If
    End Sub

    ''' <summary>
    ''' From 11 or 12 the value drops to 7 or 8, and trackNewValMap then exits at its own 10 limit
    ''' without rescaling.
    ''' </summary>
    Private Sub BtnValueMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValueMinus.Click
        tmrMessageStop()
        If Me.TrackBar2.Value <= 10 Then
            Exit Sub
        End If
        Me.TrackBar2.Value = Me.TrackBar2.Value - 4
        Me.ManualDrag = False
        Me.SetDorDownOrUp = "Minus1"
        trackNewVal()
    End Sub

    ''' <summary>
    ''' The guard stops at 97, so the highest value reached by this button is 96 + 4 = 100.
    ''' </summary>
    Private Sub BtnValueUp_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValueUp.Click
        tmrMessageStop()
        If Me.TrackBar2.Value >= 97 Then
            Exit Sub
        End If
        Me.TrackBar2.Value = Me.TrackBar2.Value + 4
        Me.ManualDrag = False
        Me.SetDorDownOrUp = "Plus1"
        trackNewVal()
    End Sub

    Private Sub frmTop_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
    End Sub

    Private Sub BtnChangeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sets the form-wide colour, stores it and its ARGB integer in varaiables, and derives the
    ''' light and dark shades before setColor repaints. Show or Edit mode then get their own
    ''' recolouring.
    ''' </summary>
    Private Sub BtnChangeColor_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChangeColor.Click
        tmrMessageStop()
        If (ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel) Then
            Exit Sub
        End If
        Me.PnlSet.BackColor = ColorDialog1.Color
        Me.TplTop.BackColor = ColorDialog1.Color
        varaiables.colorPicFromDialog = ColorDialog1.Color
        varaiables.ColorSelectInt = varaiables.colorPicFromDialog.ToArgb
        varaiables.SetColorHighLow()
        setColor()
        If Me.Status = "Show" Then
            ShowColor()
        End If
        If Me.Status = "Edit" Then
            EditColor()
        End If
    End Sub
    ''' <summary>
    ''' Counts files rather than summing their sizes. The count is left in iFile, and counting stops
    ''' early once abort is True. Callers read iFile; on an exception a message box is shown and -1
    ''' is returned.
    ''' </summary>
    Function GetFolderSize(ByVal DirPath As String, ByVal includeSubFolders As Boolean) As Long
        Try
            iFile = 0
            Dim osDirInfo As New IO.DirectoryInfo(DirPath)
            Dim osFI() As IO.FileInfo
            If includeSubFolders = True Then osFI = osDirInfo.GetFiles("*", IO.SearchOption.AllDirectories) Else osFI = osDirInfo.GetFiles("*", IO.SearchOption.TopDirectoryOnly)
            Dim osFEnum As IEnumerator = osFI.GetEnumerator()
            While osFEnum.MoveNext() And abort = False
                iFile += 1
            End While
        Catch ex As Exception
            MsgBox("Error: " & ex.Message)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' The flag and the button are only ever switched on here. An empty or missing folder leaves
    ''' them as they were.
    ''' </summary>
    Private Sub CheckIfSeqExist()
        If Directory.Exists(varaiables.FBDataSeqFolderLocation) Then
            GetFolderSize(varaiables.FBDataSeqFolderLocation, True)
            If iFile > 0 Then
                SeqExist = True
                Me.BtnOpenMap.Enabled = True
            End If
        End If
    End Sub
    Private Sub CheckIfMapExist()
        If Directory.Exists(varaiables.FBDataMapFolderLocation) Then
            GetFolderSize(varaiables.FBDataMapFolderLocation, True)
            If iFile > 0 Then
                MapExist = True
                Me.BtnOpenMap.Enabled = True
            End If
        End If
    End Sub
    Private Sub ShowMapAction()
        CheckIfMapExist()
        IfMapOrSeqIsShow()
    End Sub
    Private Sub ShowSeqAction()
        CheckIfSeqExist()
        IfMapOrSeqIsShow()
    End Sub
    ''' <summary>
    ''' Editing buttons are enabled only when database writing is allowed and either a map or
    ''' sequence is shown or a family is loaded.
    ''' </summary>
    Private Sub IfMapOrSeqIsShow()
        If (MapStatus = "show" Or SeqStatus = "show" Or varaiables.loadedFamId <> 0) And varaiables.DBWrite = True Then
            Me.BtnSaveAsMap.Enabled = True
            Me.BtnSaveMap.Enabled = True

            Me.BtnSeqPrintScreen.Enabled = True
            Me.BtnRestoreSize.Enabled = True
            Me.BtnMultiSelectCancel.Enabled = True
            Me.BtnChangeColorMap.Enabled = True
            Me.BtnColorMapRestore.Enabled = True

        Else
            Me.BtnSaveAsMap.Enabled = False
            Me.BtnSaveMap.Enabled = False
            Me.BtnSeqPrintScreen.Enabled = False
            Me.BtnRestoreSize.Enabled = False
            Me.BtnMultiSelectCancel.Enabled = False
            Me.BtnChangeColorMap.Enabled = False
            Me.BtnColorMapRestore.Enabled = False
        End If
    End Sub
    Private Sub BtnMapAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The bitmap is the screen resolution minus twice the top bar's height. With a 40-pixel bar
    ''' and a height of 1080, the bitmap is 1000 tall. Drawing starts 60 pixels above it, so the
    ''' first 60 captured rows are dropped.
    ''' </summary>
    Private Sub BtnSeqPrintScreen_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim g As Graphics = Nothing
        Dim bm As System.Drawing.Bitmap
        Dim filename As String
        Dim pts As System.Drawing.Point

        Try
            pts = Me.Bounds.Location
            bm = New Bitmap(varaiables.WReso, varaiables.HReso - (Me.TplTop.Height * 2))
            g = Graphics.FromImage(bm)
            g.CopyFromScreen(Me.Location, New Point(0, -Me.TplTop.Height * 3 / 2), New Size(varaiables.WReso, varaiables.HReso))
            ' The file name is built from day-month-year and the time, and the file goes under
            ' FBPrintScreen in the application folder.
            Me.FBPrintScreenFileName = "FBPs - -" & Format(Now(), "ddMMyyyy") & "-" & Format(Now(), "hhmmss") & ".jpg"
            filename = (varaiables.AppPath & "\FBPrintScreen\" & FBPrintScreenFileName)
            bm.Save(filename)
            ' The saved image is opened full screen in the Windows image viewer through rundll32,
            ' with the path passed through ShellPath.
            System.Diagnostics.Process.Start("rundll32", "shimgvw.dll,ImageView_Fullscreen " & ShellPath(filename))
            ' The confirmation text, in Hebrew or English, is only stored in varaiables.msgStr
            ' here.
            If varaiables.aLang = "Heb" Then
                varaiables.msgStr = "התמונה נשמרה בתיקיה " & vbCrLf & varaiables.AppPath & "\FBPrintScreen" & vbCrLf & " עם קובץ בשם " & vbCrLf & Me.FBPrintScreenFileName
            End If
            If varaiables.aLang = "Eng" Then
                varaiables.msgStr = "A Picture Saved in Folder " & vbCrLf & varaiables.AppPath & "\FBPrintScreen" & vbCrLf & " With the Name " & vbCrLf & Me.FBPrintScreenFileName
            End If


            bm.Dispose()
            g.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub PnlMapAction_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub BtnChangeColorMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tmrMessageStop()

        ColorDialog1.ShowDialog()
        If (ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel) Then
            Exit Sub
        End If
        Dim MyColors() As Integer = {255, 4607, 8959, 13311, 17663, 22015, 26367, 30719, 35071, 39423, 43775, 48127, 52479, 56831, 61183, 65535}
        ColorDialog1.CustomColors = MyColors
        ColorDialog1.FullOpen = True
        If (ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim myCString As String = ColorDialog1.Color.ToString()
            Dim intColor As Integer
            Dim i As Integer
            For i = Me.tlpFamUp To Me.tlpFamDown
                Me.tlpFam(i).BackColor = ColorDialog1.Color
                intColor = Me.tlpFam(i).BackColor.ToArgb()
                Me.tlpFamColor(i, 1000) = CStr(intColor)
            Next
        End If

    End Sub

    Private Sub BtnMapActionClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TlpMapAction_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TlpMapAction_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub BtnSaveMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Writes one line per card in range, with 20 semicolon-separated fields in the order built
    ''' below. The file is named from FBDataMapNameStr with a .map or .seq extension, depending on
    ''' SetSize.
    ''' </summary>
    Private Sub SaveMap()
        Dim SaveLine As String
        Dim FilePath As String = ""
        Dim k As Integer
        Dim size As Integer
        Dim sizeParentNameX As Integer
        Dim sizeParentDateX As Integer
        Dim id As Integer
        Dim LocationL As Integer
        Dim LocationT As Integer
        Dim LocationW As Integer
        Dim LocationH As Integer
        Dim Color As String
        Dim Btp As String
        Dim Hide As String
        Dim Reserv1 As String
        Dim Reserv2 As String
        Dim Reserv3 As String
        Dim Reserv4 As String
        Dim Reserv5 As String
        Dim TrackBarSetterStr As String

        If varaiables.SetSize = "Map" Then
            FilePath = varaiables.FBDataMapFolderLocation & "\" & Me.FBDataMapNameStr & ".map"
        End If

        If varaiables.SetSize = "Seq" Then
            FilePath = varaiables.FBDataSeqFolderLocation & "\" & Me.FBDataMapNameStr & ".seq"
        End If
        ' Disposing the stream from File.Create releases the new file, so the StreamWriter below
        ' can open it.
        If Not System.IO.File.Exists(FilePath) Then
            System.IO.File.Create(FilePath).Dispose()
        End If
        For k = Me.tlpFamUp To Me.tlpFamDown
            id = Me.tlpFamId(k)
            ' Single font sizes are converted to Integer here, so fractional point sizes are
            ' rounded.
            sizeParentNameX = Me.lblParentNameX(k).Font.Size
            sizeParentDateX = Me.lblParentDateX(k).Font.Size
            ' If a card has no first child button, size keeps the previous card's value, or 0 for
            ' the first card.
            If Me.arrBtnX(1, k) IsNot Nothing Then size = Me.arrBtnX(1, k).Font.Size
            LocationL = Me.tlpFamRemLocationL(k, Me.MapChangeNum)
            LocationT = Me.tlpFamRemLocationT(k, Me.MapChangeNum)
            LocationW = Me.tlpFamRemLocationW(k, Me.MapChangeNum)
            LocationH = Me.tlpFamRemLocationH(k, Me.MapChangeNum)
            Color = Me.tlpFamColor(k, Me.MapChangeNum)
            ' Every line repeats the same form-wide BringToFrontNum, trackbar value and tlpFamUp
            ' and tlpFamDown bounds.
            Btp = Me.BringToFrontNum
            Hide = Me.tlpFamHide(k, Me.MapChangeNum)
            Reserv1 = Me.tlpFamReserv1(k, Me.MapChangeNum)
            Reserv2 = Me.tlpFamReserv2(k, Me.MapChangeNum)
            Reserv3 = Me.tlpFamReserv3(k, Me.MapChangeNum)
            Reserv4 = Me.tlpFamReserv4(k, Me.MapChangeNum)
            Reserv5 = Me.tlpFamReserv5(k, Me.MapChangeNum)
            TrackBarSetterStr = Me.TrackBar2.Value

            SaveLine = k & ";" & id & ";" & sizeParentNameX & ";" & sizeParentDateX & ";" & size & ";" & LocationL & ";" & LocationT & ";" & LocationW & ";" & LocationH _
                       & ";" & TrackBarSetterStr & ";" & Me.tlpFamUp & ";" & Me.tlpFamDown _
                       & ";" & Color & ";" & Btp & ";" & Hide & ";" & Reserv1 & ";" & Reserv2 & ";" & Reserv3 & ";" & Reserv4 & ";" & Reserv5

            ' The writer is opened in append mode for each card, so lines are added after any text
            ' already in the file.
            Using w As New System.IO.StreamWriter(FilePath, True)
                w.WriteLine(SaveLine)
                w.Close()
            End Using


        Next

    End Sub
    Private Sub BtnOpenMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Splits HebrewMonth.StrSplitBySpace on ';' into MapSplictStr starting at index 1, leaving
    ''' MapSplitMax equal to the field count. For example, "a;b;" yields three entries, and the last
    ''' one is empty.
    ''' </summary>
    Private Sub SplitToMap()
        MapSplitMax = 0
        Dim objStrToSplit As String = HebrewMonth.StrSplitBySpace
        Dim objSplitString As String
        Dim arrSplitString As String()
        Dim objChar As Char


        objChar = ";"

        arrSplitString = objStrToSplit.Split(objChar)
        For Each objSplitString In arrSplitString
            MapSplitMax = MapSplitMax + 1
            MapSplictStr(MapSplitMax) = objSplitString

        Next objSplitString

    End Sub
    Private Sub txtMapName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnSaveAsMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)



    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileMap.FileOk

    End Sub

    ''' <summary>
    ''' Only the "yeEdit" and "full" licence states may recolour the map; any other state shows the
    ''' licence message and stops.
    ''' </summary>
    Private Sub BtnChangeColorMap_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChangeColorMap.Click
        tmrMessageStop()
        If varaiables.licenseStatus = "yeEdit" Or varaiables.licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If

        If (ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel) Then
            Exit Sub
        End If
        Dim i As Integer
        ' The colour is kept as in a card's own colour change: in the current step, which SaveMap
        ' writes, and in the scratch slot that the next release copies into a new step.
        For i = Me.tlpFamUp To Me.tlpFamDown
            Me.tlpFam(i).BackColor = ColorDialog1.Color
            Me.tlpFamColor(i, Me.MapChangeNum) = CStr(ColorDialog1.Color.ToArgb())
            Me.tlpFamColor(i, 1000) = Me.tlpFamColor(i, Me.MapChangeNum)
        Next
    End Sub
End Class
