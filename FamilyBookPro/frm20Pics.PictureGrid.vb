' Loads one family's picture records into parallel 1-based arrays and shows them in pages of 20.
' The pages appear in a 4x5 grid of runtime PictureBoxes, alongside a hover/click preview with
' editable details and an enlarged single-picture panel with wrap-around navigation. A slot number
' (1..20) and the current page pic20SetCount combine as slot + (page-1)*20 to give the array
' index, so 41 is slot 1 of page 3. loadZogPic must fill the arrays and pic20SetMaxCount, and
' set20Pic must create the boxes, before LoadsetPic binds a page to them. Helpers pass values
' through shared fields rather than parameters, such as findIfPicExistStr,
' SubNumCheck/SubTextCheck and picsizeSet, so each must be set before its helper runs and read
' after. Navigation keeps PicNum, iPicNum, iPicTag, picLock and afterLoad in step across the
' handlers.
Partial Public Class frm20Pics
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies each tbl_pic row for the current family into slots 1..Fam20MaxPic of the arrays,
    ''' reading columns by ordinal position, so a change to the table's column order changes what
    ''' lands in each array. Slots above the new count keep values from any earlier load.
    ''' </summary>
    Private Sub loadZogPic()
        If con.State = ConnectionState.Closed Then con.Open()
        ' Fill adds to an existing table, so clearing first keeps rows from an earlier load out of
        ' the "pictures" table.
        ds.Clear()

        ' OleDb binds "?" placeholders by position, so the parameter name given below is not used
        ' for matching.
        sql = "SELECT * FROM tbl_pic where zogid = ?"
        da = New OleDb.OleDbDataAdapter(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@zogid", m_StrFamId)
        da.Fill(ds, "pictures")
        ' The row count becomes the family's total, used for the page count and the "out of"
        ' label.
        Fam20MaxPic = ds.Tables("pictures").Rows.Count
        For c = 0 To Fam20MaxPic - 1
            User20PicId(c + 1) = ds.Tables("pictures").Rows(c).Item(0).ToString     'User's Picture's id
            User20PicName(c + 1) = ds.Tables("pictures").Rows(c).Item(1).ToString     'User's Picture's name
            picsize(c + 1) = ds.Tables("pictures").Rows(c).Item(3).ToString
            pictitle(c + 1) = ds.Tables("pictures").Rows(c).Item(8).ToString
            picdescribe(c + 1) = ds.Tables("pictures").Rows(c).Item(9).ToString
            defpic(c + 1) = ds.Tables("pictures").Rows(c).Item(7).ToString
            ' A stored date whose text is 11/11/1111 is kept as an empty string, so the details
            ' view shows no date for it.
            If ds.Tables("pictures").Rows(c).Item(10).ToString = "11/11/1111" Then
                picdate(c + 1) = ""
            Else
                picdate(c + 1) = ds.Tables("pictures").Rows(c).Item(10).ToString
            End If
            picperiod(c + 1) = ds.Tables("pictures").Rows(c).Item(11).ToString
            userage(c + 1) = ds.Tables("pictures").Rows(c).Item(12).ToString
            ' findSubjectNumToText reads SubNumCheck and leaves its answer in SubTextCheck. Each
            ' subject therefore sets the number, calls, then copies the text before the next
            ' subject overwrites both.
            SubNumCheck = ds.Tables("pictures").Rows(c).Item(19).ToString
            userSubject1Num(c + 1) = SubNumCheck
            findSubjectNumToText()
            userSubject1(c + 1) = SubTextCheck
            SubNumCheck = ds.Tables("pictures").Rows(c).Item(20).ToString
            userSubject2Num(c + 1) = SubNumCheck
            findSubjectNumToText()
            userSubject2(c + 1) = SubTextCheck
            SubNumCheck = ds.Tables("pictures").Rows(c).Item(21).ToString
            userSubject3Num(c + 1) = SubNumCheck
            findSubjectNumToText()
            userSubject3(c + 1) = SubTextCheck
            ' Each row flagged "1" copies its values into the *Def fields and calls
            ' LoadUserDefPic. If several rows are flagged, the last one leaves its values in the
            ' fields.
            If defpic(c + 1) = "1" Then
                PicIdDef = User20PicId(c + 1)
                PicNameDef = User20PicName(c + 1)
                picsizeDef = picsize(c + 1)
                pictitleDef = pictitle(c + 1)
                picdescribeDef = picdescribe(c + 1)
                picdateDef = picdate(c + 1)
                picperiodDef = picperiod(c + 1)
                userageDef = userage(c + 1)
                userSubjectDef1 = userSubject1Num(c + 1)
                userSubjectDef2 = userSubject2Num(c + 1)
                userSubjectDef3 = userSubject3Num(c + 1)
                LoadUserDefPic()
            End If
        Next
        If con.State = ConnectionState.Open Then con.Close()
        ' The page count rounds up. For example, 45 pictures give 45/20 = 2.25, which becomes 3
        ' pages, and 0 pictures give 0 pages.
        pic20SetMaxCount = CInt(Math.Ceiling(Fam20MaxPic / 20))
        If con.State = ConnectionState.Open Then
            If con.State = ConnectionState.Open Then con.Close()
        End If
    End Sub


    ''' <summary>
    ''' Builds the 20 grid boxes as arr20Pic(1..20) in row-major order: columns 0..4 inside rows
    ''' 0..3, so slot 7 sits at row 1, column 1. Each call adds 20 more controls and handlers, so it
    ''' is meant to run once per grid.
    ''' </summary>
    Private Sub set20Pic()

        Dim xpicNum, yPicNum, arrPicNum As Integer
        Dim Rows, Columns As Integer

        Rows = Tbl20.Height / 4
        Columns = Tbl20.Width / 5
        yPicNum = 0
        Do
            xpicNum = 0
            Do
                ' arrPicNum starts at the Integer default 0, so the first box created is slot 1.
                arrPicNum = arrPicNum + 1
                arr20Pic(arrPicNum) = New PictureBox()
                With arr20Pic(arrPicNum)
                    ' The slot number kept in Tag is what the mouse handlers turn back into a
                    ' picture index.
                    .Tag = arrPicNum
                    pic = arr20Pic(arrPicNum)
                    .Name = "Pic" & arrPicNum
                    .BorderStyle = BorderStyle.FixedSingle
                    Tbl20.Controls.Add(arr20Pic(arrPicNum), xpicNum, yPicNum)
                End With
                ' The boxes are created at run time, so their events are wired with AddHandler
                ' instead of Handles.
                AddHandler arr20Pic(arrPicNum).MouseClick, AddressOf newPictureBox_MouseClick
                AddHandler arr20Pic(arrPicNum).MouseMove, AddressOf newPictureBox_MouseMove
                AddHandler arr20Pic(arrPicNum).MouseDoubleClick, AddressOf newPictureBox_MouseDoubleClick
                xpicNum = xpicNum + 1
            Loop Until xpicNum > 4
            yPicNum = yPicNum + 1
        Loop Until yPicNum > 3
    End Sub
    ''' <summary>
    ''' Points the 20 existing boxes at the current page, picture h = slot + (pic20SetCount-1)*20.
    ''' For example, page 3, slot 5 gives h = 45. Cell size is the table size split 5 across and 4
    ''' down.
    ''' </summary>
    Private Sub LoadsetPic()

        Dim xpicNum, yPicNum, arrPicNum As Integer
        Dim Rows, Columns As Integer

        Rows = Tbl20.Height / 4
        Columns = Tbl20.Width / 5
        yPicNum = 0
        Do
            xpicNum = 0
            Do
                arrPicNum = arrPicNum + 1
                With arr20Pic(arrPicNum)
                    Dim h As Integer
                    ' On the last page h can pass Fam20MaxPic. Those slots then read whatever name
                    ' the array holds past the loaded count.
                    h = arrPicNum + (pic20SetCount - 1) * 20
                    ' "L" pictures get a 7:6 box vertically centred, such as 140x120 in a 140-wide
                    ' cell. Dock Fill then stretches the box to the whole cell.
                    If picsize(h) = "L" Then
                        .Size = New Size(Columns, Columns * 6 / 7)
                        .Location = New Point(0, (Rows - Columns * 6 / 7) / 2)
                        .Dock = DockStyle.Fill
                    End If

                    ' "H" pictures keep the cell height and take 5/8 of it as width, centred
                    ' across the cell. For example, a 200x160 cell gives a 100x160 box at x = 50.
                    If picsize(h) = "H" Then
                        .Size = New Size(Rows * 5 / 8, Rows)
                        .Location = New Point((Columns - Rows * 5 / 8) / 2, 0)
                        .Dock = DockStyle.None
                        .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom
                    End If
                    .SizeMode = PictureBoxSizeMode.StretchImage
                    ' findIfPicExist reads this path and may replace it, so ImageLocation and the
                    ' visibility test use its result.
                    findIfPicExistStr = FBPicFolderLocation & "\" & User20PicName(h)
                    findIfPicExist()
                    .ImageLocation = findIfPicExistStr
                    ' A result equal to the placeholder FBEmpty.jpg in the default folder hides
                    ' the slot instead of showing the placeholder.
                    If findIfPicExistStr = FBPicDefFolderLocation & "\FBEmpty.jpg" Then
                        .Visible = False
                    Else
                        .Visible = True
                    End If
                    ' Lets the form repaint after each box so the grid fills in progressively.
                    ' Other queued events can also run in the middle of the loop.
                    Application.DoEvents()

                End With

                xpicNum = xpicNum + 1
            Loop Until xpicNum > 4
            yPicNum = yPicNum + 1
        Loop Until yPicNum > 3

    End Sub
    ''' <summary>
    ''' Opens the enlarged panel for the double-clicked slot. The form's own double-click is routed
    ''' here too, so a sender that is not a PictureBox is ignored.
    ''' </summary>
    Private Sub newPictureBox_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDoubleClick
        Dim pic As PictureBox = TryCast(sender, PictureBox)
        If pic Is Nothing Then Exit Sub
        Dim newTop, NewLeft As Integer
        newTop = Tbl20.Height
        NewLeft = Tbl20.Width
        ' PicNum holds the slot within the page, and ShowPic converts it to the absolute picture
        ' index.
        PicNum = pic.Tag
        ShowPic()
        PnlBigPic.Size = New System.Drawing.Size(NewLeft, newTop)
        PnlBigPic.Location = New System.Drawing.Point(5, 5)
        ' Hebrew, or English set right-to-left, puts the panel at the left margin. Otherwise it is
        ' right-aligned 5 pixels from the edge, so a 1000-wide form and an 800-wide panel give x =
        ' 195.
        If aLang = "Heb" Or (aLang = "Eng" And aLangRtl) Then
            PnlBigPic.Location = New System.Drawing.Point(5, 5)
        Else
            PnlBigPic.Location = New System.Drawing.Point(Me.Width - PnlBigPic.Width - 5, 5)
        End If
        PnlBigPic.Visible = True
        Me.GetScreenshot.Enabled = True
        ShowBigPic()
        ' The grid-mode enabled states are saved so HideBigPic can restore them, because both
        ' buttons are then enabled for wrap-around navigation.
        If BtnBack.Enabled = True Then
            BtnBackStatus = True
        Else
            BtnBackStatus = False
        End If
        If BtnForward.Enabled = True Then
            BtnForwardStatus = True
        Else
            BtnForwardStatus = False
        End If
        ' The Back and Forward icons are swapped between Hebrew and other languages to match
        ' reading direction.
        If aLang = "Heb" Then
            BtnBack.Enabled = True
            findIfIconExistStr = FBIconPath & "\FB_Backward.png"
            findIfIconExist()
            If findIfIconExistBoolean Then
                BtnBack.BackgroundImage = Image.FromFile(findIfIconExistStr)
                BtnBack.BackgroundImageLayout = ImageLayout.Stretch
            End If
            BtnForward.Enabled = True
            findIfIconExistStr = FBIconPath & "\FB_Forward.png"
            findIfIconExist()
            If findIfIconExistBoolean Then
                BtnForward.BackgroundImage = Image.FromFile(findIfIconExistStr)
                BtnForward.BackgroundImageLayout = ImageLayout.Stretch
            End If

        Else

            BtnBack.Enabled = True
            findIfIconExistStr = FBIconPath & "\FB_Forward.png"
            findIfIconExist()
            If findIfIconExistBoolean Then
                BtnBack.BackgroundImage = Image.FromFile(findIfIconExistStr)
                BtnBack.BackgroundImageLayout = ImageLayout.Stretch
            End If
            BtnForward.Enabled = True
            findIfIconExistStr = FBIconPath & "\FB_Backward.png"
            findIfIconExist()
            If findIfIconExistBoolean Then
                BtnForward.BackgroundImage = Image.FromFile(findIfIconExistStr)
                BtnForward.BackgroundImageLayout = ImageLayout.Stretch
            End If

        End If
        Cmb20.Visible = False
        LblSkeep20.Visible = False
        BtnBigger.Visible = True
        BtnSmaller.Visible = True
        CmbTime.Visible = True
        lblTimeSet.Visible = True
        ' The combo text is converted to a number, so the run button appears only when a positive
        ' interval is set.
        If CmbTime.Text > 0 Then
            BtnRun.Visible = True
        End If

        btnReleaseBigPicClose()
    End Sub

    ''' <summary>
    ''' Switches the release button to its "resize" caption and icon while the enlarged panel is
    ''' open.
    ''' </summary>
    Private Sub btnReleaseBigPicClose()
        If aLang = "Heb" Then
            BtnRelease.Text = "הקטן"
        End If
        If aLang = "Eng" Then
            BtnRelease.Text = "Resize"
        End If
        findIfIconExistStr = FBIconPath & "\FB_ResizePicture.png"
        findIfIconExist()
        If findIfIconExistBoolean Then
            BtnRelease.BackgroundImage = Image.FromFile(findIfIconExistStr)
            BtnRelease.BackgroundImageLayout = ImageLayout.Center
        End If
    End Sub

    ''' <summary>
    ''' The first click locks the preview so hovering no longer changes it. Clicking the slot
    ''' already shown does nothing further. Clearing afterLoad also stops hover updates until it is
    ''' set again.
    ''' </summary>
    Private Sub newPictureBox_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        If picLock = False Then
            LockOn()
            picLock = True
        End If
        Dim pic As PictureBox = CType(sender, PictureBox)
        Dim newPicNum As Integer
        If pic.Tag = iPicTag Then
            Exit Sub
        End If
        ' iPicTag remembers the slot and iPicNum the absolute index, and ShowPicInPicBox reads
        ' iPicNum.
        newPicNum = pic.Tag + (pic20SetCount - 1) * 20
        iPicTag = pic.Tag
        iPicNum = newPicNum

        ShowPicInPicBox()
        afterLoad = False
    End Sub
    ''' <summary>
    ''' Hover preview runs only while unlocked and after afterLoad is set. iPicNum is updated on
    ''' every move, but the preview redraws only when the slot changes.
    ''' </summary>
    Private Sub newPictureBox_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If picLock Then Exit Sub
        If afterLoad = False Then Exit Sub
        Dim pic As PictureBox = CType(sender, PictureBox)
        Dim newPicNum As Integer
        newPicNum = pic.Tag + (pic20SetCount - 1) * 20
        iPicNum = newPicNum
        ' Setting iPicTag to 0 on a page change makes the next hover over any slot redraw.
        If pic.Tag = iPicTag Then

        Else
            iPicTag = pic.Tag
            ShowPicInPicBox()
            PictureBox1.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Sizes PicBig inside the panel, which double-click sized to match Tbl20. "L" fills it, and
    ''' "H" takes the middle 3/5 of the width, so 1000 wide gives a 600-wide box at x = 200.
    ''' </summary>
    Private Sub ShowBigPic()
        Dim Rows, Columns As Integer
        Dim pic As PictureBox
        Rows = Tbl20.Height
        Columns = Tbl20.Width
        pic = PicBig
        If picsizeSet = "L" Then
            pic.Size = New Size(Columns, Rows)
            pic.Location = New Point(0 * 1, 0 * 1)
            pic.Dock = DockStyle.Fill
        End If

        If picsizeSet = "H" Then
            pic.Size = New Size(Columns * 3 / 5, Rows)
            pic.Location = New Point(Columns / 5, 0 * 1)
            pic.Dock = DockStyle.None
        End If

        pic = Nothing
    End Sub
    ''' <summary>
    ''' Shows iPicNum against the family total in the current language. Other language codes leave
    ''' the label unchanged.
    ''' </summary>
    Private Sub ShowPicLblCount()
        If aLang = "Heb" Then LblCount.Text = "תמונה מספר " & iPicNum & vbCrLf & " מתוך " & Fam20MaxPic
        If aLang = "Eng" Then LblCount.Text = "Picture Number " & iPicNum & vbCrLf & " Out Of " & Fam20MaxPic
    End Sub

    ''' <summary>
    ''' The label, path and picsizeSet must all be set first, because PictureBox1Show reads the path
    ''' and size code.
    ''' </summary>
    Private Sub ShowPicInPicBox()
        ShowPicLblCount()
        findIfPicExistStr = FBPicFolderLocation & "\" & User20PicName(iPicNum)
        findIfPicExist()
        picsizeSet = picsize(iPicNum)
        PictureBox1Show()
    End Sub
    ''' <summary>
    ''' Fills the detail fields from the arrays at iPicNum. Names shorter than 26 characters use
    ''' 8-point Tahoma, and longer names use 7-point.
    ''' </summary>
    Private Sub ShowPicInf()
        lblPicId.Text = User20PicId(iPicNum)
        If Len(User20PicName(iPicNum)) < 26 Then
            LblPicNameText.Font = New Font("Tahoma", 8, FontStyle.Regular)
        Else
            LblPicNameText.Font = New Font("Tahoma", 7, FontStyle.Regular)
        End If
        LblPicNameText.Text = User20PicName(iPicNum)
        currentPicName = User20PicName(iPicNum)
        currentPicSize = picsize(iPicNum)
        TxtPicTitle.Text = pictitle(iPicNum)
        TxtPicDescribe.Text = picdescribe(iPicNum)
        TxtPicPeriod.Text = picperiod(iPicNum)
        ' DateCulture takes DateCultureStr and leaves its converted text in DateCultureStrDateStr.
        ' A result of 11/11/1111 shows the empty date mask.
        DateCultureStr = picdate(iPicNum)
        DateCulture()
        If DateCultureStrDateStr = "11/11/1111" Then
            TxtPicDate.Text = "  /  /"
        Else
            TxtPicDate.Text = picdate(iPicNum)
        End If
        ' An age of "0" is shown as blank.
        If userage(iPicNum) = "0" Then
            TxtPicAge.Text = ""
        Else
            TxtPicAge.Text = userage(iPicNum)
        End If
        If defpic(iPicNum) = "1" Then
            ChkPicDef.Checked = True
        Else
            ChkPicDef.Checked = False
        End If

        ' The default-picture checkbox is only editable for pictures not marked "L".
        If picsize(iPicNum) = "L" Then
            ChkPicDef.Enabled = False
        Else
            ChkPicDef.Enabled = True
        End If
        CmbCategory1.Text = userSubject1(iPicNum)
        CmbCategory2.Text = userSubject2(iPicNum)
        CmbCategory3.Text = userSubject3(iPicNum)
        LoadAddSubject()
    End Sub

    ''' <summary>
    ''' Shows slot PicNum of the current page in the enlarged PicBig, then refreshes the preview and
    ''' details through PictureBox1Show. Both use the same resolved path.
    ''' </summary>
    Private Sub ShowPic()
        Dim NewPicNum As Integer
        Dim Rows, Columns As Integer
        Dim pic As PictureBox
        Rows = Tbl20.Height
        Columns = Tbl20.Width
        ' The slot becomes an absolute index, so slot 4 on page 2 is picture 24, and iPicNum keeps
        ' it for the details view.
        NewPicNum = PicNum + (pic20SetCount - 1) * 20
        iPicNum = NewPicNum

        If aLang = "Heb" Then LblCount.Text = "תמונה מספר " & NewPicNum & vbCrLf & " מתוך " & Fam20MaxPic
        If aLang = "Eng" Then LblCount.Text = "Picture Number " & NewPicNum & vbCrLf & " Out Of " & Fam20MaxPic
        pic = PicBig
        'load new pic
        findIfPicExistStr = FBPicFolderLocation & "\" & User20PicName(NewPicNum)
        findIfPicExist()
        ' Mono's PictureBox cannot start a second load of the same file while the first runs.
        If pic.ImageLocation <> findIfPicExistStr Then pic.ImageLocation = findIfPicExistStr
        If picsize(NewPicNum) = "L" Then
            pic.Size = New Size(Columns, Rows)
            pic.Location = New Point(0 * 1, 0 * 1)
            pic.Dock = DockStyle.Fill
        End If

        If picsize(NewPicNum) = "H" Then
            pic.Size = New Size(Columns * 3 / 5, Rows)
            pic.Location = New Point(Columns / 5, 0 * 1)
        End If
        picsizeSet = picsize(NewPicNum)
        pic = Nothing
        PictureBox1Show()

    End Sub
    ''' <summary>
    ''' Loads the resolved path into the preview box and hides the update button before the details
    ''' are refilled. Docking to Fill first makes Height and Width report the full preview area that
    ''' the proportions use.
    ''' </summary>
    Private Sub PictureBox1Show()
        BtnPicUpdate.Visible = False
        Dim Rows, Columns As Integer
        Dim pic As PictureBox
        pic = PictureBox1
        ' Mono's PictureBox cannot start a second load of the same file while the first runs.
        If pic.ImageLocation <> findIfPicExistStr Then pic.ImageLocation = findIfPicExistStr
        pic.Dock = DockStyle.Fill
        Rows = pic.Height
        Columns = pic.Width
        ' "H" takes 4/5 of the width at a 1/10 offset, so 250 wide gives 200 at x = 25.
        If picsizeSet = "H" Then
            pic.Size = New Size(Columns * 4 / 5, Rows)
            pic.Location = New Point(Columns * 1 / 10, 0 * 1)
            pic.Anchor = AnchorStyles.Top
            pic.Anchor = AnchorStyles.Bottom
        End If
        ' "L" takes 4/5 of the height starting 1/5 down, so 300 high gives 240 at y = 60.
        If picsizeSet = "L" Then
            pic.Size = New Size(Columns, Rows * 4 / 5)
            pic.Location = New Point(0 * 1, Rows * 1 / 5)
            pic.Anchor = AnchorStyles.Bottom
        End If

        pic = Nothing
        ShowPicInf()
    End Sub

    Private Sub BtnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHome.Click
        Close20Pics()
    End Sub
    ''' <summary>
    ''' Clears the edit state. If any picture info changed, it reloads the family on frmTop for the
    ''' same family id before closing. frmTop's timer is re-enabled and frmTop is brought to the
    ''' front after this form closes.
    ''' </summary>
    Private Sub Close20Pics()
        FormFocus20PicsShow = "None"
        resetEditUser()
        If PicInfoChanged Then
            loadedFamId = m_StrFamId
            frmTop.loadFamily()
        End If
        frmTop.TmrActionEnable()
        Me.Close()
        frmTop.BringToFront()
    End Sub

    ''' <summary>
    ''' Moving over the table background, outside any picture box, calls MouseMoveHide.
    ''' </summary>
    Private Sub Tbl20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tbl20.MouseMove
        MouseMoveHide()
    End Sub

    Private Sub TableLayoutPanel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Tbl20.Paint

    End Sub

    Private Sub TableLayoutPanel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpTop.Paint

    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PnlBigPic.Visible = False

    End Sub
    Private Sub PicBig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicBig.Click


    End Sub
    ''' <summary>
    ''' Restores the "release" caption and clears picLock so hover preview can resume.
    ''' </summary>
    Private Sub ReleaseLock()
        LockOff()
        picLock = False
    End Sub
    ''' <summary>
    ''' Advances one picture in the enlarged view. Passing slot 20 moves to slot 1 of the next page,
    ''' and going past the last picture wraps to picture 1.
    ''' </summary>
    Private Sub ShowNextBigPic()
        PicNum = PicNum + 1
        If PicNum = 21 Then
            PicNum = 1
            pic20SetCount = pic20SetCount + 1
            CountPicNum()
        End If
        ' With 45 pictures and 3 pages, moving on from page 3 slot 5 gives index 46 > 45, so it
        ' resets to page 1, slot 1.
        If pic20SetCount >= pic20SetMaxCount _
        And Fam20MaxPic < ((pic20SetCount - 1) * 20 + PicNum) Then
            pic20SetCount = 1
            PicNum = 1
        End If
        If PicNum > Fam20MaxPic Then
            pic20SetCount = 1
            PicNum = 1
        End If
        ShowPic()
        ShowBigPic()
    End Sub

    ''' <summary>
    ''' Wired to BtnForward. The first press calls PlayOn. In the enlarged view it steps one
    ''' picture. In grid mode it moves a whole page, disables Forward on the last page, clears
    ''' iPicTag and unlocks the preview.
    ''' </summary>
    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnForward.Click
        If runStatus = False Then
            PlayOn()
            runStatus = True
        End If
        If PnlBigPic.Visible = True Then
            BtnBack.Enabled = True
            ShowNextBigPic()
        Else
            pic20SetCount = pic20SetCount + 1
            iPicTag = 0
            If pic20SetCount >= pic20SetMaxCount Then
                BtnForward.Enabled = False
            Else
                BtnForward.Enabled = True
            End If
            BtnBack.Enabled = True
            CountPicNum()
            ShowPicLblCount()
            ReleaseLock()
        End If
    End Sub

    ''' <summary>
    ''' In grid mode, iPicNum becomes the first picture of the page (page 3 gives 41) and the page
    ''' combo follows the page. If the combo has no selection, index 1 is chosen. In the enlarged
    ''' view it only resets to the first picture and index 0 once the last page is reached.
    ''' </summary>
    Private Sub CountPicNum()
        If PnlBigPic.Visible Then
            If pic20SetCount >= pic20SetMaxCount Then
                iPicNum = 1
                Cmb20.SelectedIndex = 0
            End If
        Else
            iPicNum = (pic20SetCount - 1) * 20 + 1

            If Cmb20.SelectedIndex < 0 Then
                Cmb20.SelectedIndex = 1
            Else
                Cmb20.SelectedIndex = pic20SetCount - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' In the enlarged view it steps back one picture. Before page 1 slot 1 it wraps to the last
    ''' picture, so 45 pictures on 3 pages give slot 45 - 40 = 5 on page 3. Before slot 1 of a later
    ''' page it moves to slot 20 of the previous page. In grid mode it moves back a page and
    ''' disables Back at page 1.
    ''' </summary>
    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click
        If runStatus = False Then
            PlayOn()
            runStatus = True
        End If
        If PnlBigPic.Visible = True Then
            PicNum = PicNum - 1
            If pic20SetCount = 1 And PicNum < 1 Then
                pic20SetCount = pic20SetMaxCount
                PicNum = Fam20MaxPic - (pic20SetMaxCount - 1) * 20
            ElseIf PicNum < 1 Then
                pic20SetCount = pic20SetCount - 1
                PicNum = 20
            End If
            ShowPic()
            ShowBigPic()
        Else
            pic20SetCount = pic20SetCount - 1
            iPicTag = 0

            If pic20SetCount <= 1 Then
                BtnBack.Enabled = False
            End If
            BtnForward.Enabled = True
            CountPicNum()
            ShowPicLblCount()
            ReleaseLock()
        End If
    End Sub
    ''' <summary>
    ''' Shows the locked caption and lock icon on BtnRelease. picLock is set by the caller.
    ''' </summary>
    Private Sub LockOn()
        If aLang = "Heb" Then
            BtnRelease.Text = "נעול"
        End If
        If aLang = "Eng" Then
            BtnRelease.Text = "Lock"
        End If
        findIfIconExistStr = FBIconPath & "\FB_Lock.png"
        findIfIconExist()
        If findIfIconExistBoolean Then
            SetBackgroundIcon(BtnRelease, findIfIconExistStr)
            BtnRelease.BackgroundImageLayout = ImageLayout.Center
        End If
    End Sub
    ''' <summary>
    ''' Shows the released caption and unlock icon on BtnRelease.
    ''' </summary>
    Private Sub LockOff()
        If aLang = "Heb" Then
            BtnRelease.Text = "משוחרר"
        End If
        If aLang = "Eng" Then
            BtnRelease.Text = "Release"
        End If
        findIfIconExistStr = FBIconPath & "\FB_Unlock.png"
        findIfIconExist()
        If findIfIconExistBoolean Then
            SetBackgroundIcon(BtnRelease, findIfIconExistStr)
            BtnRelease.BackgroundImageLayout = ImageLayout.Center
        End If
    End Sub
    ''' <summary>
    ''' Returns to grid mode. It restores the page-navigation icons mirrored by language and the
    ''' enabled states saved at double-click, shows the page controls, hides the slideshow controls
    ''' and unlocks the preview.
    ''' </summary>
    Private Sub HideBigPic()
        PnlBigPic.Visible = False
        If aLang = "Heb" Then
            findIfIconExistStr = FBIconPath & "\FB_Backward20.png"
            findIfIconExist()
            If findIfIconExistBoolean Then
                BtnBack.BackgroundImage = Image.FromFile(findIfIconExistStr)
                BtnBack.BackgroundImageLayout = ImageLayout.Stretch
            End If
            findIfIconExistStr = FBIconPath & "\FB_Forward20.png"
            findIfIconExist()
            If findIfIconExistBoolean Then
                BtnForward.BackgroundImage = Image.FromFile(findIfIconExistStr)
                BtnForward.BackgroundImageLayout = ImageLayout.Stretch
            End If
        Else
            findIfIconExistStr = FBIconPath & "\FB_Forward20.png"
            findIfIconExist()
            If findIfIconExistBoolean Then
                BtnBack.BackgroundImage = Image.FromFile(findIfIconExistStr)
                BtnBack.BackgroundImageLayout = ImageLayout.Stretch
            End If
            findIfIconExistStr = FBIconPath & "\FB_Backward20.png"
            findIfIconExist()
            If findIfIconExistBoolean Then
                BtnForward.BackgroundImage = Image.FromFile(findIfIconExistStr)
                BtnForward.BackgroundImageLayout = ImageLayout.Stretch
            End If
        End If
        If BtnForwardStatus = True Then
            BtnForward.Enabled = True
        Else
            BtnForward.Enabled = False
        End If
        If BtnBackStatus = True Then
            BtnBack.Enabled = True
        Else
            BtnBack.Enabled = False
        End If
        Cmb20.Visible = True
        LblSkeep20.Visible = True
        BtnBigger.Visible = False
        BtnSmaller.Visible = False
        BtnRun.Visible = False
        CmbTime.Visible = False
        lblTimeSet.Visible = False
        picLock = False
        LockOff()
    End Sub
    ''' <summary>
    ''' Locks the editable detail fields. The category combos are not included.
    ''' </summary>
    Private Sub DisablePicInfoTxt()
        ChkPicDef.Enabled = False
        TxtPicTitle.Enabled = False
        TxtPicDescribe.Enabled = False
        TxtPicDate.Enabled = False
        TxtPicPeriod.Enabled = False
        TxtPicAge.Enabled = False
    End Sub
    ''' <summary>
    ''' Re-enables the same detail fields that DisablePicInfoTxt locks.
    ''' </summary>
    Private Sub EnablePicInfoTxt()
        ChkPicDef.Enabled = True
        TxtPicTitle.Enabled = True
        TxtPicDescribe.Enabled = True
        TxtPicDate.Enabled = True
        TxtPicPeriod.Enabled = True
        TxtPicAge.Enabled = True
    End Sub
End Class
