' Lets the user drag and resize the family cards (TableLayoutPanels named "tlpFam" plus an index),
' and records each gesture as an undo step in per-card arrays indexed by card and MapChangeNum.
' Column 1000 of those arrays holds the released card's values before they are copied into the
' step. A drag is driven by SizeMove: the mouse-move handler applies it and the mouse-up handler
' snapshots every card and resets SizeMove to "non". The file also clears the loaded-family cache
' and builds the header strip at the top: a seven-column table with side buttons, the centred
' parent-name label and an optional memory button.
Imports AxWMPLib


Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    Private Sub tlpFamMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        Dim TblPnLMove As TableLayoutPanel
        ' The form's own mouse moves come here as well; only a card goes on.
        TblPnLMove = TryCast(sender, TableLayoutPanel)
        If TblPnLMove Is Nothing Then Exit Sub

        ' Finds the card's index by comparing its Name with "tlpFam" plus each index in
        ' tlpFamUp..tlpFamDown; a panel whose name matches no index is not sized or moved.
        For i = tlpFamUp To tlpFamDown
            If TblPnLMove.Name = "tlpFam" + i.ToString Then

                iCntl = i
                iCntlRC = iCntl

                ' e.X and e.Y are relative to the card itself, so the width and height become the
                ' cursor's distance from the card's left and top edges. For example, with the
                ' cursor 180 px right of the left edge in "sizeW" mode, Width becomes 180.
                TblPnLMove.Cursor = Cursors.Arrow
                If SizeMove = "sizeA" Then
                    TblPnLMove.Width = e.X
                    TblPnLMove.Height = e.Y
                End If
                If SizeMove = "sizeW" Then
                    TblPnLMove.Width = e.X
                End If
                If SizeMove = "sizeH" Then
                    TblPnLMove.Height = e.Y
                End If


                If SizeMove = "move" Then

                    If multiSelect = False Then
                        ' beginX and beginY are the grab point inside the card. Adding the
                        ' cursor's offset from that point keeps the same spot of the card under
                        ' the cursor. For example, with beginX = 10 and e.X = 25, the card shifts
                        ' 15 px right.
                        TblPnLMove.Left = TblPnLMove.Location.X + (e.X - beginX)
                        TblPnLMove.Top = TblPnLMove.Location.Y + (e.Y - beginY)
                    Else
                        ' With multi-select on, the cursor offset is handed to MoveAll through the
                        ' shared Ex and Ey fields instead of moving only this card.
                        Ex = e.X
                        Ey = e.Y
                        MoveAll()
                    End If
                End If
            End If
        Next
        ' Any active drag marks a shown map as changed. CheckStatus then runs on every mouse move
        ' during the drag, not only once.
        If SizeMove = "sizeA" Or SizeMove = "sizeW" Or SizeMove = "sizeH" Or SizeMove = "move" Then
            If MapStatus = "show" Then MapStatus = "change"
            CheckStatus()
        End If
        Refresh()
    End Sub

    ''' <summary>
    ''' Moves each card whose BackColor is AliceBlue, which is how selected cards are told apart, by
    ''' the same offset (Ex - beginX, Ey - beginY). Each new position is written into the current
    ''' undo step before it is applied, so the step and the screen agree.
    ''' </summary>
    Private Sub MoveAll()
        For i = tlpFamUp To tlpFamDown

            If tlpFam(i).BackColor = Color.AliceBlue Then
                tlpFamRemLocationL(i, MapChangeNum) = (CInt(tlpFam(i).Location.X) + (Ex - beginX))
                tlpFamRemLocationT(i, MapChangeNum) = (CInt(tlpFam(i).Location.Y) + (Ey - beginY))
                tlpFam(i).Location = New Point(tlpFamRemLocationL(i, MapChangeNum), tlpFamRemLocationT(i, MapChangeNum))
            End If
        Next
    End Sub


    ''' <summary>
    ''' Ends a drag or resize. The released card goes to scratch column 1000, a new undo step is
    ''' opened unless Shift or Ctrl is held, and every card in the range is then copied into that
    ''' step.
    ''' </summary>
    Private Sub tlpFamMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Dim TblPnLMove As TableLayoutPanel
        Dim o As Integer
        Dim FilterColorMouseUp As Integer

        TblPnLMove = TryCast(sender, TableLayoutPanel)
        If TblPnLMove Is Nothing Then Exit Sub

        ' Only a real drag or resize updates the scratch column; a plain click leaves column 1000
        ' as it was.
        If SizeMove = "sizeA" Or SizeMove = "sizeW" Or SizeMove = "sizeH" Or SizeMove = "move" Then
            For i = tlpFamUp To tlpFamDown
                If TblPnLMove.Name = "tlpFam" + i.ToString Then

                    iCntl = i
                    o = i

                    tlpFamRemLocationW(iCntl, 1000) = TblPnLMove.Width
                    tlpFamRemLocationH(iCntl, 1000) = TblPnLMove.Height
                    tlpFamRemLocationL(iCntl, 1000) = TblPnLMove.Left
                    tlpFamRemLocationT(iCntl, 1000) = TblPnLMove.Top
                    ' Colour is stored as an ARGB integer so it fits the same integer array style
                    ' as the bounds.
                    FilterColorMouseUp = tlpFam(iCntl).BackColor.ToArgb
                    tlpFamColor(iCntl, 1000) = FilterColorMouseUp
                End If
            Next
        End If
        ' Holding Shift or Ctrl reuses the current step, so several gestures made while selecting
        ' collapse into one undo entry.
        If My.Computer.Keyboard.ShiftKeyDown = True Or My.Computer.Keyboard.CtrlKeyDown = True Then
        Else
            ' Setting the maximum to the new step drops any redo steps beyond it. For example,
            ' after undoing from step 5 to 3, a new drag makes step 4 the last one.
            MapChangeNum = MapChangeNum + 1
            MapChangeNumMax = MapChangeNum
            BtnUndoMap.Enabled = True
        End If

        ' MoveAll below then only records the selected boxes where the release leaves them.
        Ex = e.X : Ey = e.Y
        ' Records every box's place and size and its scratch colour into the current step, not
        ' only the released box, so each step holds a full snapshot of the range.
        For i = tlpFamUp To tlpFamDown
            iCntl = i
            tlpFamRemLocationL(iCntl, MapChangeNum) = tlpFam(iCntl).Left
            tlpFamRemLocationT(iCntl, MapChangeNum) = tlpFam(iCntl).Top
            tlpFamRemLocationW(iCntl, MapChangeNum) = tlpFam(iCntl).Width
            tlpFamRemLocationH(iCntl, MapChangeNum) = tlpFam(iCntl).Height
            tlpFamColor(iCntl, MapChangeNum) = tlpFamColor(iCntl, 1000)
            If SizeMove = "move" Then
                If multiSelect = False Then
                    TblPnLMove.Location = New Point(tlpFamRemLocationL(o, 1000), tlpFamRemLocationT(o, 1000))
                Else
                    MoveAll()
                End If
            End If
        Next
        ' Only a resize sets ManualDrag and calls trackNewValMap; a move skips both.
        If SizeMove = "sizeA" Or SizeMove = "sizeW" Or SizeMove = "sizeH" Then
            ManualDrag = True
            trackNewValMap()
        End If
        Refresh()
        ' Clearing SizeMove stops the mouse-move handler from sizing or moving anything until a
        ' new drag sets a mode again.
        SizeMove = "non"
    End Sub

    ''' <summary>
    ''' Clears entries 1 through loadedFamIdCacheNum and resets the count to zero. With a count of
    ''' zero the loop does nothing. The minus button is disabled because nothing is left to step
    ''' back to.
    ''' </summary>
    Public Sub DelCachedFam()
        For i = 1 To loadedFamIdCacheNum
            loadedFamIdCache(i) = Nothing
            loadedfamNameCache(i) = ""
        Next i
        loadedFamIdCacheNum = 0
        BtnFamMoveMinus.Enabled = False
    End Sub

    Private Sub aoOnSetup()

    End Sub

    ''' <summary>
    ''' Builds the header table and adds it to PnlSet. Column widths come from tenths of the form
    ''' width. Places 2/6 hold buttons 23/24 and places 3/5 hold buttons 21/22, each inside its own
    ''' panel with a small navigation button inside it. Place 4 holds the parent label, and place 7
    ''' may add the memory button.
    ''' </summary>
    Private Sub aoTopSetup()

        Dim TableLayoutPanel As TableLayoutPanel

        Dim FHeight As Integer
        Dim FCnt As Integer
        Dim FWidth As Integer
        Dim myWidth As Integer
        Dim myPlace As Integer
        Dim WidthPercent As Integer

        TableLayoutPanel = New TableLayoutPanel

        myWidth = Me.Width - 10

        FWidth = FHeight
        ' lhTop keeps the header height for the child controls sized below, which use 70% or 50%
        ' of it.
        lhTop = HTop
        TableLayoutPanel.Size = New System.Drawing.Size(myWidth, HTop)
        TableLayoutPanel.Location = New System.Drawing.Point(0, 0)

        TableLayoutPanel.Name = "TlpOne" + ttt.ToString
        TableLayoutPanel.ColumnCount = 7

        ' One tenth of the usable width is the unit for every column. For example, a 1010 px form
        ' gives a unit of 100 and columns of 60, 110, 130, 400, 130, 110 and 60, which add up to
        ' the full 1000.
        myWidth = CInt(myWidth / 10)

        For myPlace = 1 To 7
            If myPlace = 1 Or myPlace = 7 Then WidthPercent = CInt(myWidth * 0.6)
            If myPlace = 2 Or myPlace = 6 Then WidthPercent = CInt(myWidth * 1.1)
            If myPlace = 3 Or myPlace = 5 Then WidthPercent = CInt(myWidth * 1.3)
            If myPlace = 4 Then WidthPercent = CInt(myWidth * 4)
            TableLayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, WidthPercent))
        Next
        ' The top row takes 80% of the height and holds the buttons and the name; the bottom row
        ' holds the date label.
        TableLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 80))
        TableLayoutPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 20))
        TableLayoutPanel.RowCount = 2

        For myPlace = 1 To 7

            'grosa
            If myPlace = 3 Or myPlace = 5 Then

                If myPlace = 3 Then FCnt = 21
                If myPlace = 5 Then FCnt = 22

                ' Only one of places 3 and 5 is built when a single parent is set: "Father" skips
                ' place 5 (button 22) and "Mother" skips place 3 (button 21). The skipped slot's
                ' arrays are left unassigned here.
                If myPlace = 5 And m_StrParentOneSet = "Father" Then Continue For
                If myPlace = 3 And m_StrParentOneSet = "Mother" Then Continue For

                arrBtn(FCnt) = New Button
                arrPnlNext(FCnt) = New Panel
                arrBtnNext(FCnt) = New Button

                Dim QArrPnlNext As Panel = arrPnlNext(FCnt)
                QArrPnlNext.Size = New Size(CInt(myWidth * 1.2), CInt(lhTop * 0.7))
                QArrPnlNext.Anchor = AnchorStyles.Top
                QArrPnlNext.Anchor = AnchorStyles.Bottom

                If FCnt = 21 Then QArrPnlNext.Anchor = AnchorStyles.Left
                If FCnt = 22 Then QArrPnlNext.Anchor = AnchorStyles.Right

                TableLayoutPanel.Controls.Add(arrPnlNext(FCnt), (myPlace - 1), 0)
                QArrPnlNext = Nothing

                Dim QArrBtn As Button = arrBtn(FCnt)
                QArrBtn.Size = New Size(CInt(myWidth * 1.1), CInt(lhTop * 0.7))
                QArrBtn.Anchor = AnchorStyles.Top
                QArrBtn.Anchor = AnchorStyles.Bottom

                If FCnt = 21 Then QArrBtn.Anchor = AnchorStyles.Left
                If FCnt = 22 Then QArrBtn.Anchor = AnchorStyles.Right

                QArrBtn.Font = New Font("Tahoma", 12, FontStyle.Bold)
                QArrBtn.Text = m_StrUsersName(FCnt)
                QArrBtn.Name = "Btn" + FCnt.ToString
                arrPnlNext(FCnt).Controls.Add(arrBtn(FCnt))
                QArrBtn = Nothing

                Dim QArrBtnNext As Button = arrBtnNext(FCnt)

                ' An id of 0 shows the end icon and any other id shows the up icon.
                ' findIfIconExist reads findIfIconExistStr and sets findIfIconExistBoolean, so the
                ' image is loaded only after that check reports true.
                If m_StrUsersLoadFamId(FCnt) = 0 Then
                    findIfIconExistStr = FBIconPath + "\FB_End.png"
                    findIfIconExist()
                    If findIfIconExistBoolean = True Then
                        QArrBtnNext.BackgroundImage = Image.FromFile(findIfIconExistStr)
                    End If
                Else
                    findIfIconExistStr = FBIconPath + "\FB_Up.png"
                    findIfIconExist()
                    If findIfIconExistBoolean = True Then
                        QArrBtnNext.BackgroundImage = Image.FromFile(findIfIconExistStr)
                    End If
                End If
                QArrBtnNext.BackgroundImageLayout = ImageLayout.Stretch
                ' Width is set from height to make the navigation button square.
                QArrBtnNext.Width = arrBtnNext(FCnt).Height
                ' Button 21 puts its navigation button at the right edge of the name button, and
                ' button 22 puts it at the left edge.
                If FCnt = 21 Then QArrBtnNext.Location = New Point(arrBtn(FCnt).Width - arrBtnNext(FCnt).Width, 0)
                If FCnt = 22 Then QArrBtnNext.Location = New Point(0, 0)
                arrBtn(FCnt).Controls.Add(arrBtnNext(FCnt))
                QArrBtnNext = Nothing

                AddHandler arrBtn(FCnt).Click, AddressOf HandleDynamicButtonClick
                AddHandler arrBtn(FCnt).MouseMove, AddressOf HandleDynamicButtonMouseMove
                AddHandler arrBtn(FCnt).MouseLeave, AddressOf HandleDynamicButtonMouseLeave
            End If

            'aba
            If myPlace = 2 Or myPlace = 6 Then

                If myPlace = 2 Then FCnt = 23
                If myPlace = 6 Then FCnt = 24

                arrBtn(FCnt) = New Button
                arrPnlNext(FCnt) = New Panel
                arrBtnNext(FCnt) = New Button
                arrBtnAddFam(FCnt) = New Button


                Dim QArrPnlNext As Panel = arrPnlNext(FCnt)
                QArrPnlNext.Size = New Size(myWidth, CInt(lhTop * 0.5))
                QArrPnlNext.Anchor = AnchorStyles.Top
                QArrPnlNext.Anchor = AnchorStyles.Bottom
                If FCnt = 23 Then QArrPnlNext.Anchor = AnchorStyles.Right
                If FCnt = 24 Then QArrPnlNext.Anchor = AnchorStyles.Left
                TableLayoutPanel.Controls.Add(arrPnlNext(FCnt), (myPlace - 1), 0)
                Dim PnlHigh As Integer = QArrPnlNext.Height
                Dim PnlWidth As Integer = QArrPnlNext.Width
                QArrPnlNext = Nothing

                Dim QArrBtn As Button = arrBtn(FCnt)
                QArrBtn.Size = New Size(myWidth, CInt(lhTop * 0.5))
                QArrBtn.Anchor = AnchorStyles.Top
                If FCnt = 23 Then QArrBtn.Anchor = AnchorStyles.Right
                If FCnt = 24 Then QArrBtn.Anchor = AnchorStyles.Left
                QArrBtn.Font = New Font("Tahoma", 9, FontStyle.Bold)
                QArrBtn.Name = "Btn" + FCnt.ToString

                If FCnt = 23 Then

                    ' 0 hides the panel, -1 shows it without loading a name, and a positive value
                    ' is a family id to load.
                    If m_StrAbaGaros = 0 Then arrPnlNext(23).Visible = False
                    If m_StrAbaGaros = -1 Then arrPnlNext(23).Visible = True
                    If m_StrAbaGaros > 0 Then
                        ' loadFamilyMainInfo works through the shared g_ fields, so the id and
                        ' slot must be set before the call. Its results, g_StrAbaName and the
                        ' others, are read straight after it, before anything else can overwrite
                        ' them.
                        g_StrFamId = m_StrAbaGaros
                        g_StrUserGrosaOrGrosa = FCnt
                        loadFamilyMainInfo()
                        QArrBtn.Text = g_StrAbaName + " " + g_strLang + g_StrImaName + vbCrLf + g_StrFamName
                        arrPnlNext(23).Visible = True
                    End If
                End If

                If FCnt = 24 Then

                    If m_StrImaGrosa = 0 Then arrPnlNext(24).Visible = False
                    If m_StrImaGrosa = -1 Then arrPnlNext(24).Visible = True
                    If m_StrImaGrosa > 0 Then
                        g_StrFamId = m_StrImaGrosa
                        g_StrUserGrosaOrGrosa = FCnt
                        loadFamilyMainInfo()
                        QArrBtn.Text = g_StrAbaName + " " + g_strLang + g_StrImaName + vbCrLf + g_StrFamName
                        arrPnlNext(24).Visible = True
                    End If
                End If

                If FCnt = 23 Then arrPnlNext(23).Controls.Add(arrBtn(23))
                If FCnt = 24 Then arrPnlNext(24).Controls.Add(arrBtn(24))
                QArrBtn = Nothing

                Dim QArrBtnAddFam As Button = arrBtnAddFam(FCnt)
                QArrBtnAddFam.Size = New Size(myWidth, CInt(lhTop * 0.5))
                ' Centres the add button in the lower part of the panel. For example, a panel 100
                ' px wide gives a width of 75 and a left of CInt(12.5) = 12, because CInt rounds
                ' halves to even.
                QArrBtnAddFam.Height = CInt(PnlHigh / 2.2)
                QArrBtnAddFam.Width = CInt(PnlWidth * 3 / 4)
                QArrBtnAddFam.Left = CInt(PnlWidth * 1 / 8)
                QArrBtnAddFam.Anchor = AnchorStyles.Bottom
                QArrBtnAddFam.Font = New Font("Tahoma", 9, FontStyle.Regular)
                If FCnt = 23 Then
                    QArrBtnAddFam.Anchor = AnchorStyles.Right
                    QArrBtnAddFam.Font = New Font("Tahoma", 8, FontStyle.Regular)
                End If
                If FCnt = 24 Then
                    QArrBtnAddFam.Anchor = AnchorStyles.Left
                    QArrBtnAddFam.Font = New Font("Tahoma", 8, FontStyle.Regular)
                End If

                QArrBtnAddFam.Name = "BtnAddFam" + FCnt.ToString

                ' -1 gives the add caption and a positive id gives the edit caption. With 0 the
                ' button has no text.
                If m_StrUsersLoadFamId(FCnt) = -1 Then
                    If aLang = "Heb" Then QArrBtnAddFam.Text = "הוסף משפחה"
                    If aLang = "Eng" Then QArrBtnAddFam.Text = "Add Family"
                End If

                If m_StrUsersLoadFamId(FCnt) > 0 Then
                    If aLang = "Heb" Then QArrBtnAddFam.Text = "ערוך משפחה"
                    If aLang = "Eng" Then QArrBtnAddFam.Text = "Edit Family"
                End If

                If FCnt = 23 Then arrPnlNext(23).Controls.Add(arrBtnAddFam(23))
                If FCnt = 24 Then arrPnlNext(24).Controls.Add(arrBtnAddFam(24))
                QArrBtnAddFam = Nothing

                Dim QArrBtnNext As Button = arrBtnNext(FCnt)

                If m_StrUsersLoadFamId(FCnt) = 0 Then
                    findIfIconExistStr = FBIconPath + "\FB_End.png"
                    findIfIconExist()
                    If findIfIconExistBoolean = True Then
                        QArrBtnNext.BackgroundImage = Image.FromFile(findIfIconExistStr)
                    End If
                Else
                    findIfIconExistStr = FBIconPath + "\FB_Up.png"
                    findIfIconExist()
                    If findIfIconExistBoolean = True Then
                        QArrBtnNext.BackgroundImage = Image.FromFile(findIfIconExistStr)
                    End If
                End If

                QArrBtnNext.BackgroundImageLayout = ImageLayout.Stretch
                ' These buttons are shrunk to 80% of their default height before being made
                ' square, which makes them smaller than the navigation buttons at places 3 and 5.
                arrBtnNext(FCnt).Height = CInt(arrBtnNext(FCnt).Height * 0.8)
                QArrBtnNext.Width = arrBtnNext(FCnt).Height
                If FCnt = 23 Then QArrBtnNext.Location = New Point(arrBtn(FCnt).Width - arrBtnNext(FCnt).Width, 0)
                If FCnt = 24 Then QArrBtnNext.Location = New Point(0, 0)
                arrBtn(FCnt).Controls.Add(arrBtnNext(FCnt))
                QArrBtnNext = Nothing

                AddHandler arrBtn(FCnt).Click, AddressOf HandleDynamicButtonClick
                AddHandler arrBtn(FCnt).MouseMove, AddressOf HandleDynamicButtonMouseMove
                AddHandler arrBtn(FCnt).MouseLeave, AddressOf HandleDynamicButtonMouseLeave

                AddHandler arrBtnAddFam(FCnt).Click, AddressOf HandleDynamicButtonAddFamClick
                AddHandler arrBtnAddFam(FCnt).MouseMove, AddressOf HandleDynamicButtonAddFamMouseMove
                AddHandler arrBtnAddFam(FCnt).MouseLeave, AddressOf HandleDynamicButtonMouseLeave
            End If

            If myPlace = 4 Then
                ' PnlParent fills the centre column of the top row, and the name label fills that
                ' panel.
                PnlParent = New Panel
                lblParentName = New Label
                PnlParent.Dock = DockStyle.Fill
                TableLayoutPanel.Controls.Add(PnlParent, 3, 0)
                PnlParent.Controls.Add(lblParentName)
                If m_StrParentOneSet = "Father" Then
                    lblParentName.Text = m_StrAbaName + vbCrLf + m_StrFamName
                    ' StrFamilyName is a one-line form of the label text; for a single parent the
                    ' two names are joined with no space between them.
                    StrFamilyName = m_StrAbaName + m_StrFamName
                ElseIf m_StrParentOneSet = "Mother" Then
                    lblParentName.Text = m_StrImaName + vbCrLf + m_StrFamName
                    StrFamilyName = m_StrImaName + m_StrFamName
                Else
                    ' A non-zero m_StrShowBothFamName adds m_StrImaFamName after a dash.
                    If m_StrShowBothFamName = 0 Then
                        lblParentName.Text = m_StrAbaName + " " + m_strLang + m_StrImaName + vbCrLf + m_StrFamName
                        StrFamilyName = m_StrAbaName + " " + m_strLang + m_StrImaName + " " + m_StrFamName
                    Else
                        lblParentName.Text = m_StrAbaName + " " + m_strLang + m_StrImaName + vbCrLf + m_StrFamName + " - " + m_StrImaFamName
                        StrFamilyName = m_StrAbaName + " " + m_strLang + m_StrImaName + " " + m_StrFamName + " - " + m_StrImaFamName
                    End If
                End If
                lblParentName.Font = New Font("Tahoma", 16, FontStyle.Bold)
                lblParentName.Dock = DockStyle.Fill
                lblParentName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

                lblParentName.AllowDrop = True

                lblParentDate = New Label
                lblParentName.Controls.Add(BtnEditFamInfo)
                BtnEditFamInfo.Font = New Font("Tahoma", 11, FontStyle.Bold)
                BtnEditFamInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                ' The edit button is sized from the label's size at this point: half its width,
                ' placed a quarter of the way in.
                BtnEditFamInfo.Size = New Size(CInt(lblParentName.Width / 2), lblParentName.Height)
                BtnEditFamInfo.Location = New Point(CInt(lblParentName.Width / 4), 0)
                If ColorSelectInt <> Nothing Then BtnEditFamInfo.BackColor = Color.FromArgb(ColorSelectInt)
                BtnEditFamInfo.Dock = DockStyle.None

                ' When m_StrWedDate matches the compared value, the date label gets a single space
                ' instead of a date.
                If m_StrWedDate <> "11/11/1111" Then
                    If aLang = "Heb" Then lblParentDate.Text = "התחתנו ב: " + m_StrWedDateStr
                    If aLang = "Eng" Then lblParentDate.Text = "Merried In: " + m_StrWedDateStr
                Else
                    lblParentDate.Text = " "
                End If


                lblParentDate.Font = New Font("Tahoma", 9, FontStyle.Bold)
                lblParentDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                lblParentDate.Dock = DockStyle.Fill
                lblParentDate.AllowDrop = True
                TableLayoutPanel.Controls.Add(lblParentDate, 3, 1)
                ' In "Big" mode the name goes onto one line and the date row is hidden.
                If SetSize = "Big" Then
                    lblParentName.Text = StrFamilyName
                    lblParentDate.Visible = False
                End If
            End If

            If SetSize = "Full" Then

                If myPlace = 7 Then

                    ' BtnMemory is always created, put in cell (0, 0) and wired in "Full" mode. It
                    ' becomes visible only under the "MyFamily" licence and for the listed
                    ' loadedFamId values, each with its own caption.
                    BtnMemory = New Button
                    BtnMemory.Visible = False
                    TableLayoutPanel.Controls.Add(BtnMemory, 0, 0)

                    AddHandler BtnMemory.MouseMove, AddressOf BtnMemoryMouseMove
                    AddHandler BtnMemory.MouseLeave, AddressOf BtnMemoryMouseLeave

                    AddHandler BtnMemory.MouseClick, AddressOf BtnMemoryMouseClick

                    If UserLicense = "MyFamily" Then
                        If loadedFamId = 118 Or loadedFamId = 5 Or loadedFamId = 91 Or loadedFamId = 73 Or loadedFamId = 47 Or loadedFamId = 12 Or loadedFamId = 55 Then
                            If loadedFamId = 118 Then BtnMemory.Text = "לזכרו של אלון"
                            If loadedFamId = 5 Then BtnMemory.Text = "לזכרה של דנה"
                            If loadedFamId = 91 Then BtnMemory.Text = "לזכרה של שירה"
                            If loadedFamId = 47 Then BtnMemory.Text = "לזכרו של עידו"
                            If loadedFamId = 73 Then BtnMemory.Text = "לזכרו של גיל"
                            If loadedFamId = 12 Then BtnMemory.Text = "לזכרו של רון"
                            If loadedFamId = 55 Then BtnMemory.Text = "לזכרה של ענבל"

                            ' Loads the memory icon only if the check reports that the file
                            ' exists; the button is shown either way.
                            findIfIconExistStr = FBIconPath + "\FB_Memory.png"
                            findIfIconExist()
                            If findIfIconExistBoolean = True Then
                                BtnMemory.BackgroundImage = Image.FromFile(findIfIconExistStr)
                                BtnMemory.BackgroundImageLayout = ImageLayout.Stretch
                            End If

                            BtnMemory.Font = New Font("Tahoma", 7, FontStyle.Regular)
                            BtnMemory.TextAlign = System.Drawing.ContentAlignment.BottomCenter
                            BtnMemory.Dock = DockStyle.Fill
                            BtnMemory.ForeColor = Color.Yellow

                            BtnMemory.Visible = True

                        End If
                    End If
                End If
            End If

        Next


        ' lblParentName and lblParentDate are created only at place 4, which every run of the loop
        ' reaches, so both exist by the time these handlers are attached.
        AddHandler lblParentName.MouseClick, AddressOf LblParentNameClick
        AddHandler lblParentName.MouseMove, AddressOf LblParentNameEnter
        AddHandler lblParentName.MouseLeave, AddressOf LblParentNameLeave
        AddHandler lblParentName.MouseMove, AddressOf LblParentName_MouseUp
        AddHandler lblParentName.DragEnter, AddressOf LblParentName_DragDrop

        AddHandler lblParentDate.MouseClick, AddressOf LblParentDateClick
        AddHandler lblParentDate.MouseMove, AddressOf LblParentDateEnter
        AddHandler lblParentDate.MouseLeave, AddressOf LblParentDateLeave
        AddHandler lblParentDate.MouseMove, AddressOf LblParentDate_MouseUp
        AddHandler lblParentDate.DragEnter, AddressOf LblParentDate_DragDrop

        ' The table becomes visible only once it is added to PnlSet, after all of its cells are
        ' filled.
        PnlSet.Controls.Add(TableLayoutPanel)
    End Sub

End Class
