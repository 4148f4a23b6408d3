' Handles the map and sequence buttons of the top form: capturing the screen to a JPEG, saving and
' opening .map and .seq layout files, undo and redo steps, clearing a map, cancelling a
' multi-select, and launching the tree, list and calendar tools. Nearly every editing handler
' first checks varaiables.licenseStatus and shows localized text by setting varaiables.msgStr and
' then calling messageOnTop. Opening a file removes the current tlpFam panels and raises a loading
' flag. It then parses each line into the tlpFam arrays (slot 0 and slot 1000 per family) and
' calls loadFamily per entry. Afterwards it clears the flag and calls the map or sequence tracking
' routine.
Option Strict Off
Option Explicit On
Imports System.IO
Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the screen area at the form's location into a bitmap and saves it as a timestamped
    ''' JPEG under AppPath\FBPrintScreen. It then opens the image full screen in the Windows image
    ''' viewer and only sets the message text.
    ''' </summary>
    Private Sub BtnSeqPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeqPrintScreen.Click
        tmrMessageStop()
        ' Lets pending repaints run, so the captured pixels show the current state of the form.
        Application.DoEvents()
        Dim gx As Graphics = Nothing
        Dim Btm As Bitmap = Nothing

        Try

            Dim rect As Rectangle = Me.Bounds
            Dim pint As Point = rect.Location
            ' The bitmap is shorter than the screen by two TplTop heights; with HReso 1080 and
            ' TplTop.Height 40 it is 1000 pixels high.
            Btm = New Bitmap(varaiables.WReso, varaiables.HReso - TplTop.Height * 2)
            gx = Graphics.FromImage(Btm)
            ' The destination point has a negative Y offset of one and a half TplTop heights, so
            ' the top strip of the copied area lands above the bitmap and is dropped. With a
            ' height of 40, the first 60 rows are dropped.
            gx.CopyFromScreen(Location, New Point(0, -TplTop.Height * 3 / 2), New Size(varaiables.WReso, varaiables.HReso))
            Dim aFileName As String = "FBPs" & " - -" & Format(Now, "ddMMyyyy") & "-" & Format(Now, "HHmmss") & ".jpg"
            Dim apath As String = varaiables.AppPath & "\" & "FBPrintScreen" & "\" & aFileName
            ' If the FBPrintScreen folder does not exist, Save throws and the Catch below shows
            ' the exception text.
            Btm.Save(apath.Replace("\", IO.Path.DirectorySeparatorChar))

            Process.Start("rundll32", "shimgvw.dll,ImageView_Fullscreen " & ShellPath(apath))

            ' Only "Heb" and "Eng" set the text; any other language value leaves the previous
            ' msgStr in place, as in every handler here.
            If varaiables.aLang = "Heb" Then
                varaiables.msgStr = "התמונה נשמרה בתיקיה " & vbCrLf & varaiables.AppPath & "\" & "FBPrintScreen" & vbCrLf & " עם קובץ בשם " & vbCrLf & aFileName
            End If
            If varaiables.aLang = "Eng" Then
                varaiables.msgStr = "A Picture Saved in Folder " & vbCrLf & varaiables.AppPath & "\" & "FBPrintScreen" & vbCrLf & " With the Name " & vbCrLf & aFileName
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Runs on success and on failure; the Graphics is released before the bitmap it draws
            ' on.
            If gx IsNot Nothing Then gx.Dispose()
            If Btm IsNot Nothing Then Btm.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Saves under the current name, or asks for one first. The file path comes from SetSize: the
    ''' map folder with .map, or the sequence folder with .seq.
    ''' </summary>
    Private Sub BtnSaveMap_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveMap.Click
        tmrMessageStop()

        ' The empty Then branch means only "yeEdit" and "full" go on; every other status gets
        ' NoLicenseMessage and the handler returns.
        If varaiables.licenseStatus = "yeEdit" Or varaiables.licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If

        Dim PathStr As String = ""
        ' With no typed name and no current name, the box is shown and Save As is disabled, so the
        ' user types a name and clicks Save again.
        If txtMapName.Text = "" And lblMapName.Text = "" Then
            txtMapName.Visible = True
            BtnSaveAsMap.Enabled = False
            If varaiables.aLang = "Heb" Then
                varaiables.msgStr = "תן שם לקובץ"
            End If
            If varaiables.aLang = "Eng" Then
                varaiables.msgStr = "Name the File"
            End If
            messageOnTop()
            Exit Sub
        End If

        ' A typed name takes precedence and becomes the current name held in lblMapName.
        If txtMapName.Text <> "" Then
            lblMapName.Text = txtMapName.Text
            txtMapName.Text = ""
            txtMapName.Visible = False
        End If
        txtMapName.Visible = False

        ' If SetSize is neither "Map" nor "Seq", PathStr stays empty, File.Exists returns False
        ' for it, and SaveMap still runs.
        If varaiables.SetSize = "Map" Then
            FBDataMapNameStr = lblMapName.Text
            PathStr = varaiables.FBDataMapFolderLocation & "\" & FBDataMapNameStr & ".map"
        End If
        If varaiables.SetSize = "Seq" Then
            FBDataMapNameStr = lblMapName.Text
            PathStr = varaiables.FBDataSeqFolderLocation & "\" & FBDataMapNameStr & ".seq"
        End If
        ' An existing file, such as MapFolder\Home.map, is deleted and recreated empty before
        ' SaveMap runs.
        If File.Exists(PathStr) Then
            File.Delete(PathStr)
            File.WriteAllText(PathStr, "")
        End If

        ' FBDataMapNameStr is assigned above, before SaveMap is called.
        SaveMap()
        BtnSaveAsMap.Enabled = True
        txtMapName.Visible = False
        If varaiables.aLang = "Heb" Then
            varaiables.msgStr = "המפה נשמרה"
        End If
        If varaiables.aLang = "Eng" Then
            varaiables.msgStr = "Map Saved"
        End If
        messageOnTop()

    End Sub

    ''' <summary>
    ''' Saves under a newly typed name. The first click only reveals the name box; a click with text
    ''' in it saves and makes that name current. Unlike Save, no existing file is emptied
    ''' beforehand.
    ''' </summary>
    Private Sub BtnSaveAsMap_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveAsMap.Click
        tmrMessageStop()
        If varaiables.licenseStatus = "yeEdit" Or varaiables.licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        txtMapName.Visible = True
        If txtMapName.Text = "" Then Exit Sub

        ' Both modes take the same name; any other SetSize leaves FBDataMapNameStr unchanged
        ' before SaveMap.
        If varaiables.SetSize = "Map" Then
            FBDataMapNameStr = txtMapName.Text
        End If
        If varaiables.SetSize = "Seq" Then
            FBDataMapNameStr = txtMapName.Text
        End If
        SaveMap()
        lblMapName.Text = FBDataMapNameStr
        txtMapName.Text = ""
        txtMapName.Visible = False
        If varaiables.aLang = "Heb" Then
            varaiables.msgStr = "המפה נשמרה"
        End If
        If varaiables.aLang = "Eng" Then
            varaiables.msgStr = "Map Saved"
        End If
        messageOnTop()
    End Sub

    ''' <summary>
    ''' Replaces the shown layout with one read from a chosen .map or .seq file, chosen by SetSize.
    ''' It then resets the toolbar buttons.
    ''' </summary>
    Private Sub BtnOpenMap_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenMap.Click
        tmrMessageStop()
        If varaiables.SetSize = "Map" Then
            With OpenFileMap
                .FileName = ""
                .InitialDirectory = varaiables.FBDataMapFolderLocation
                .Filter = "Map Files(*.map)|*.map"
                .Title = "Select Map Files"
            End With
            Dim aDialoRes As DialogResult = OpenFileMap.ShowDialog

            ' On Cancel the shown panels and the flags stay as they are.
            If aDialoRes = Windows.Forms.DialogResult.Cancel Then Exit Sub
            ' Removes the panels keyed "tlpFam" plus index over the current range, before the file
            ' overwrites tlpFamUp and tlpFamDown.
            For k = tlpFamUp To tlpFamDown
                If PnlSet.Controls.ContainsKey("tlpFam" & k) Then
                    PnlSet.Controls.RemoveByKey("tlpFam" & k)
                End If
            Next
            ' loadMap and SetDorDownOrUp are set before any loadFamily call; loadMap is cleared
            ' again only after the whole file is read.
            loadMap = True
            SetDorDownOrUp = "LoadMap"
            ' tlpFamNum counts non-empty lines, hidden ones included, and BringToFrontNum is
            ' recounted after the loop.
            tlpFamNum = 0
            BringToFrontNum = 0
            Dim dialogFileStream As Stream

            ' The dialog stream is opened only to obtain the name and is closed before the path is
            ' reopened by the StreamReader.
            dialogFileStream = OpenFileMap.OpenFile()
            Dim aFilePath As String = OpenFileMap.FileName.ToString

            Dim aPathStr As String = aFilePath
            Dim aFileInfo As New System.IO.FileInfo(aPathStr)
            Dim aFileNameStr As String = aFileInfo.Name

            aFileNameStr = Path.GetFileNameWithoutExtension(aFileNameStr)

            lblMapName.Text = aFileNameStr
            dialogFileStream.Close()

            Dim TR As System.IO.TextReader = New System.IO.StreamReader(aFilePath) '-- Read from disk

            Dim Str As String
            Dim n As Integer

            ' Each line is split on spaces into MapSplictStr. Field 1 is the panel index, 2 the
            ' family id, 6 to 9 left, top, width and height, 10 the trackbar value, 11 and 12 the
            ' panel range, 13 the color, 14 the front order, 15 the hide flag, and 16 to 20 the
            ' reserve values.
            Do
                Str = TR.ReadLine
                If Str Is Nothing Then Exit Do

                ' Blank lines jump to the label at the loop end without touching the arrays.
                If Str = "" Then GoTo L0

                HebrewMonth.StrSplitBySpace = Str
                SplitToMap()

                ' A non-numeric field 1 raises an exception from CInt, and this branch has no
                ' handler around the loop.
                n = CInt(MapSplictStr(1))
                tlpFamId(n) = MapSplictStr(2)
                tlpFamRemLocationL(n, 0) = MapSplictStr(6)
                tlpFamRemLocationT(n, 0) = MapSplictStr(7)
                tlpFamRemLocationW(n, 0) = MapSplictStr(8)
                tlpFamRemLocationH(n, 0) = MapSplictStr(9)

                ' Slot 1000 receives the same position and color as slot 0, so both start equal
                ' after a load.
                tlpFamRemLocationL(n, 1000) = MapSplictStr(6)
                tlpFamRemLocationT(n, 1000) = MapSplictStr(7)
                tlpFamRemLocationW(n, 1000) = MapSplictStr(8)
                tlpFamRemLocationH(n, 1000) = MapSplictStr(9)

                ' Assigned on every line, so the last line's value wins; a value outside the
                ' trackbar's range throws. For example, field 10 "150" gives trckbarValue 1.5.
                TrackBar2.Value = MapSplictStr(10)
                trckbarValue = CDbl(MapSplictStr(10)) / 100

                ' Also overwritten per line; the last line's range bounds the removal and
                ' front-order loops.
                tlpFamUp = MapSplictStr(11)
                tlpFamDown = MapSplictStr(12)
                tlpFamColor(n, 0) = MapSplictStr(13)
                tlpFamColor(n, 1000) = MapSplictStr(13)
                tlpFamFront(n, 0) = MapSplictStr(14)
                tlpFamHide(n, 0) = MapSplictStr(15)

                tlpFamReserv1(n, 0) = MapSplictStr(16)
                tlpFamReserv2(n, 0) = MapSplictStr(17)
                tlpFamReserv3(n, 0) = MapSplictStr(18)
                tlpFamReserv4(n, 0) = MapSplictStr(19)
                tlpFamReserv5(n, 0) = MapSplictStr(20)

                varaiables.loadedFamId = tlpFamId(n)
                varaiables.LoadOrRefresh = "Load"

                tlpFamNum += 1

                ' Hidden entries still fill the arrays and count in tlpFamNum, but get no panel
                ' from loadFamily.
                If tlpFamHide(n, 0) = "Hide" Then GoTo L0

                loadFamily()

L0:
            Loop While Not Str Is Nothing

            TR.Close()
            TR = Nothing
            loadMap = False
            MapStatus = "show"
            MapChangeNum = 0
            MapChangeNumMax = 0
            ' The undo counters are zeroed before trackNewValMap runs.
            trackNewValMap()

            ' Counts the entries in the range that carry a front-order value.
            For f = tlpFamUp To tlpFamDown
                If tlpFamFront(f, 0) <> "" Then
                    BringToFrontNum += 1
                End If
            Next

            ' For k from 1 upward, the first family whose front value equals k is brought forward;
            ' later calls end on top. With front values "2" and "1", the "1" panel goes forward
            ' first and the "2" panel ends topmost. The comparison is numeric under Option Strict
            ' Off.
            For k = 1 To BringToFrontNum
                For f = tlpFamUp To tlpFamDown
                    If tlpFamFront(f, 0) <> "" Then
                        If tlpFamFront(f, 0) = k Then
                            tlpFam(f).BringToFront()
                            Exit For
                        End If
                    End If
                Next
            Next
            Application.DoEvents()

        End If
        ' The sequence branch differs from the map branch. It creates a missing file and ignores
        ' IOException. It sets tlpFamNum from each line's index and loads every entry, hidden or
        ' not. It skips front ordering and leaves the undo counters untouched.
        If varaiables.SetSize = "Seq" Then
            With OpenFileMap
                ' A file name left by an earlier open would start the dialog in its folder.
                .FileName = ""
                .InitialDirectory = varaiables.FBDataSeqFolderLocation
                .Filter = "Seq Files(*.seq)|*.seq"
                .Title = "Select Seq Files"
            End With
            Dim aDialoRes As DialogResult = OpenFileMap.ShowDialog
            If aDialoRes = Windows.Forms.DialogResult.Cancel Then Exit Sub
            For k = tlpFamUp To tlpFamDown
                If PnlSet.Controls.ContainsKey("tlpFam" & k) Then
                    PnlSet.Controls.RemoveByKey("tlpFam" & k)
                End If
            Next
            loadSeq = True
            SetDorDownOrUp = "LoadSeq"
            tlpFamNum = 0

            Dim dialogFileStream As Stream
            dialogFileStream = OpenFileMap.OpenFile
            Dim aFilePath As String = OpenFileMap.FileName.ToString
            Dim aPathStr As String = aFilePath
            Dim aFileInfo As New System.IO.FileInfo(aPathStr)
            Dim aFileNameStr As String = aFileInfo.Name
            aFileNameStr = Path.GetFileNameWithoutExtension(aFileNameStr)
            lblMapName.Text = aFileNameStr
            dialogFileStream.Close()
            ' A missing file is created empty, so the reader opens it and the loop ends at once
            ' with nothing loaded.
            If Not File.Exists(aFilePath) Then
                File.Create(aFilePath).Dispose()
            End If
            Try
                Dim TR As System.IO.TextReader = New System.IO.StreamReader(aFilePath) '-- Read from disk
                Dim Str As String
                Dim n As Integer
                Do
                    Str = TR.ReadLine
                    If Str Is Nothing Then Exit Do
                    If Str = "" Then GoTo L1

                    HebrewMonth.StrSplitBySpace = Str
                    SplitToMap()

                    n = CInt(MapSplictStr(1))
                    tlpFamId(n) = MapSplictStr(2)
                    tlpFamRemLocationL(n, 0) = MapSplictStr(6)
                    tlpFamRemLocationT(n, 0) = MapSplictStr(7)
                    tlpFamRemLocationW(n, 0) = MapSplictStr(8)
                    tlpFamRemLocationH(n, 0) = MapSplictStr(9)

                    tlpFamRemLocationL(n, 1000) = MapSplictStr(6)
                    tlpFamRemLocationT(n, 1000) = MapSplictStr(7)
                    tlpFamRemLocationW(n, 1000) = MapSplictStr(8)
                    tlpFamRemLocationH(n, 1000) = MapSplictStr(9)

                    ' Field 10 is the trackbar value, as in map files; the scale is that value
                    ' divided by 100.
                    TrackBar2.Value = MapSplictStr(10)
                    trckbarValue = CDbl(MapSplictStr(10)) / 100

                    tlpFamUp = MapSplictStr(11)
                    tlpFamDown = MapSplictStr(12)

                    tlpFamColor(n, 0) = MapSplictStr(13)
                    tlpFamColor(n, 1000) = MapSplictStr(13)
                    tlpFamFront(n, 0) = MapSplictStr(14)
                    tlpFamHide(n, 0) = MapSplictStr(15)

                    tlpFamReserv1(n, 0) = MapSplictStr(16)
                    tlpFamReserv2(n, 0) = MapSplictStr(17)
                    tlpFamReserv3(n, 0) = MapSplictStr(18)
                    tlpFamReserv4(n, 0) = MapSplictStr(19)
                    tlpFamReserv5(n, 0) = MapSplictStr(20)

                    varaiables.loadedFamId = tlpFamId(n)
                    varaiables.LoadOrRefresh = "Load"

                    ' Holds the index of the last line read rather than a count.
                    tlpFamNum = n

                    loadFamily()
L1:
                Loop While Not Str Is Nothing
                TR.Close()
                TR = Nothing
            Catch exc As IOException
            End Try
            ' loadSeq is cleared before trackNewValSeq runs.
            loadSeq = False
            SeqStatus = "show"
            trackNewValSeq()
            Application.DoEvents()

        End If
        ' Reached after either branch unless the dialog was cancelled. New is enabled and the
        ' undo, redo, capture, color, multi-select and save buttons are disabled.
        BtnNewMap.Enabled = True
        BtnRedoMap.Enabled = False
        BtnUndoMap.Enabled = False

        BtnSeqPrintScreen.Enabled = False

        BtnChangeColorMap.Enabled = False
        BtnMultiSelectCancel.Enabled = False

        BtnSaveMap.Enabled = False
        txtMapName.Visible = False
    End Sub

    ''' <summary>
    ''' Performs only the license check; a licensed click has no further effect.
    ''' </summary>
    Private Sub BtnRestoreSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRestoreSize.Click
        tmrMessageStop()
        If varaiables.licenseStatus = "yeEdit" Or varaiables.licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
    End Sub

    Private Sub BtnRestoreColorMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Clears every selection in the current range. Each panel gets back its stored ARGB color from
    ''' slot 0, or LightSkyBlue when none is stored. A stored "-16776961" gives opaque blue.
    ''' </summary>
    Private Sub BtnMultiSelectCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMultiSelectCancel.Click
        tmrMessageStop()
        If varaiables.licenseStatus = "yeEdit" Or varaiables.licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        For f = tlpFamUp To tlpFamDown
            If tlpFamColor(f, 0) <> "" Then
                tlpFam(f).BackColor = System.Drawing.Color.FromArgb(tlpFamColor(f, 0))
            Else
                tlpFam(f).BackColor = System.Drawing.Color.LightSkyBlue
            End If
            tlpFamSelect(f) = False
        Next
        multiSelect = False
        BtnMultiSelectCancel.Enabled = False
    End Sub

    ''' <summary>
    ''' Steps forward one change. When MapChangeNum reaches MapChangeNumMax, Redo is disabled; with
    ''' a maximum of 3, going from 2 to 3 disables it.
    ''' </summary>
    Private Sub BtnRedoMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRedoMap.Click
        tmrMessageStop()
        If varaiables.licenseStatus = "yeEdit" Or varaiables.licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        MapChangeNum += 1
        If MapChangeNum = MapChangeNumMax Then
            BtnRedoMap.Enabled = False
        End If
        BtnUndoMap.Enabled = True
        SetDorDownOrUp = "LoadMap"
        trackNewValMap()
    End Sub

    ''' <summary>
    ''' Steps back one change; reaching 0 disables Undo and Redo stays available, so going from 1 to
    ''' 0 leaves only Redo.
    ''' </summary>
    Private Sub BtnUndoMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndoMap.Click
        tmrMessageStop()
        If varaiables.licenseStatus = "yeEdit" Or varaiables.licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        MapChangeNum -= 1

        If MapChangeNum = 0 Then
            BtnUndoMap.Enabled = False
        End If
        BtnRedoMap.Enabled = True

        SetDorDownOrUp = "LoadMap"
        trackNewValMap()
    End Sub

    ''' <summary>
    ''' Removes the current panels and resets the loading flags and undo counters. Open is the only
    ''' one of these buttons left enabled.
    ''' </summary>
    Private Sub BtnNewMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewMap.Click
        tmrMessageStop()
        If varaiables.licenseStatus = "yeEdit" Or varaiables.licenseStatus = "full" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        For k = tlpFamUp To tlpFamDown
            If PnlSet.Controls.ContainsKey("tlpFam" & k) Then
                PnlSet.Controls.RemoveByKey("tlpFam" & k)
            End If
        Next
        loadMap = False
        MapStatus = "show"
        SetDorDownOrUp = "non"
        MapChangeNum = 0
        MapChangeNumMax = 0

        BtnOpenMap.Enabled = True
        BtnNewMap.Enabled = False
        BtnRedoMap.Enabled = False
        BtnUndoMap.Enabled = False
        BtnSeqPrintScreen.Enabled = False
        BtnChangeColorMap.Enabled = False
        BtnMultiSelectCancel.Enabled = False
        BtnSaveMap.Enabled = False
        txtMapName.Visible = False
    End Sub

    Private Sub frmTop_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
    End Sub

    Private Sub lblWelcome2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWelcome2.Click
    End Sub

    Private Sub lblAbout3Top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAbout3Top.Click

    End Sub

    Private Sub lblWelcome_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWelcome.Click

    End Sub

    ''' <summary>
    ''' Swapping both Visible and Dock lets the picture layout take the whole area that the other
    ''' layout filled.
    ''' </summary>
    Private Sub BtnCloseOnlGaros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCloseOnlGaros.Click
        TlpGarosFam.Visible = False
        TlpGarosFam.Dock = DockStyle.None
        TlpPicFam.Visible = True
        TlpPicFam.Dock = DockStyle.Fill
    End Sub

    Private Sub frmTop_PaddingChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PaddingChanged

    End Sub

    Private Sub txtMapName_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMapName.TextChanged
        tmrMessageStop()
    End Sub

    Private Sub tmrBigPic_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBigPic.Tick

    End Sub

    ''' <summary>
    ''' The combo text sets PicTiming. "0" stops the family picture timer and any other number
    ''' starts it; non-numeric text throws in CInt.
    ''' </summary>
    Private Sub cmbPicReplaceTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPicReplaceTime.SelectedIndexChanged
        varaiables.PicTiming = CInt(cmbPicReplaceTime.Text)
        If cmbPicReplaceTime.Text = 0 Then
            TmrFamilyPicFalse()
        Else
            TmrFamilyPicTrue()
        End If
    End Sub


    ''' <summary>
    ''' FormFocusList is set before the list form is shown, so the list opens in person-tree mode
    ''' with a title in the current language.
    ''' </summary>
    Private Sub btnCreateTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateTree.Click
        tmrMessageStop()
        If varaiables.licenseStatus = "yeEdit" Or varaiables.licenseStatus = "full" Then
            varaiables.FormFocusList = "ShowUsersTree"

            PnlHide()
            With Frmlist
                If varaiables.aLang = "Heb" Then
                    .Text = "בחר בבן משפחה לבניית העץ"
                End If
                If varaiables.aLang = "Eng" Then
                    .Text = "Choose a Realtive to Built a Family Tree"
                End If
                frmListShow()
            End With
        Else
            NoLicenseMessage()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Acts only while Status is "Show", placing the apps panel at a fixed spot near the top left.
    ''' </summary>
    Private Sub BtnMyFamilyApps_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMyFamilyApps.Click
        tmrMessageStop()
        If Status = "Show" Then
            With PnlMyFamilyApps
                .Top = 0
                .Left = 100
                .Height = 275
                .Visible = True
            End With
            TlpAbout2.Visible = False
            TlpMyFamilyApps.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Has no license check; it hides the panels and calls NotWorking.
    ''' </summary>
    Private Sub BtnYearCalendar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYearCalendar.Click
        tmrMessageStop()
        PnlHide()
        NotWorking()
    End Sub


    ''' <summary>
    ''' Launches the separate calendar program, which "yeView" may also use.
    ''' </summary>
    Private Sub BtnCalendar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalendar.Click
        tmrMessageStop()
        If varaiables.licenseStatus = "yeEdit" Or varaiables.licenseStatus = "full" Or varaiables.licenseStatus = "yeView" Then
        Else
            NoLicenseMessage()
            Exit Sub
        End If
        PnlHide()
        ' Any runtime error from here on jumps to the end and is silently dropped.
        On Error GoTo L0

        Dim aInfo As String = (varaiables.AppPath & "\FamilyBookCalendar.exe")

        If File.Exists(aInfo) Then

            ' The executable path and the data folder are quoted, so a folder containing a space
            ' still arrives at the calendar as one of its six arguments.
            Dim Cal As String = """" & varaiables.AppPath & "\FamilyBookCalendar.exe"" " & varaiables.aLang &
                                           " """ & varaiables.FBFileLocation & """" &
                                           " " & varaiables.licenseStatus &
                                           " " & varaiables.lblAppStr &
                                           " " & varaiables.DayTimeCache &
                                           " " & varaiables.DateStrFormatM
            ' Wait is False, so Shell returns as soon as the calendar starts; the returned process
            ' ID is not kept.
            Shell(Cal, AppWinStyle.NormalFocus, False, -1)
        Else
            If varaiables.aLang = "Heb" Then
                varaiables.msgStr = "תוכנת לוח השנה לא נמצאה, נא התקן את התוכנה מחדש"
            End If
            If varaiables.aLang = "Eng" Then
                varaiables.msgStr = "Calendar Application was not Found. Please Reinstall FamilyBook Application"
            End If
            messageOnTop()
        End If

L0:
    End Sub

    ''' <summary>
    ''' Same flow as the person tree, but sets "ShowFamilyTree" so the list offers families.
    ''' </summary>
    Private Sub btnCreateFamilyTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateFamilyTree.Click
        tmrMessageStop()

        If varaiables.licenseStatus = "yeEdit" Or varaiables.licenseStatus = "full" Then
            varaiables.FormFocusList = "ShowFamilyTree"
            PnlHide()
            With Frmlist
                If varaiables.aLang = "Heb" Then
                    .Text = "בחר במשפחה לבניית העץ"
                End If
                If varaiables.aLang = "Eng" Then
                    .Text = "Choose a Family to Built a Tree for"
                End If
                frmListShow()
            End With
        Else
            NoLicenseMessage()
            Exit Sub
        End If
    End Sub

    Private Sub TlpGarosFam_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpGarosFam.Paint

    End Sub

End Class
