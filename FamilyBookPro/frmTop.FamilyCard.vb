' Builds family cards inside PnlSet and lets the user drag, resize, recolour, hide and raise them.
' Each card is a TableLayoutPanel holding a three-row inner layout. ao picks the row proportions
' or the card placement from varaiables.SetSize. In the Seq and Map views it keeps a range of card
' indexes, tlpFamUp..tlpFamDown, in the tlpFam array and places the new card relative to the card
' at mainTTTT, as SetDorDownOrUp directs. It then fills the card through the Top, Parents, Child1
' and On setup passes in that order, with cFamNumSet naming the current pass. The mouse handlers
' record which card was pressed and which drag mode SizeMove holds, and the context-menu items act
' on the card at iCntlRC, recording each change under MapChangeNum.
Partial Public Class frmTop
    Inherits Form

    ''' <summary>
    ''' Everything here runs on shared state: SetSize selects the layout, SetDorDownOrUp the
    ''' placement, mainTTTT the reference card, and the setup passes at the end read cFamNumSet and
    ''' the range fields set just before each call.
    ''' </summary>
    Private Sub ao()

        FamilyAlreayLoaded = True

        PnlSet.Visible = True
        TlpStart.Visible = False

        ' With ScrollChoose True, tlpTopY becomes 1, so the clearing block below runs only when
        ' ScrollChoose is False; inside it a tlpTopY of -1 is reset to 0 and ScrollChoose switched
        ' on for later calls.
        If ScrollChoose = True Then
            tlpTopY = 1
        End If

        Dim tttt, dLast, oLast As Integer

        If (ScrollChoose = False) Or (tlpTopY = -1) Then

            If tlpTopY = -1 Then
                tlpTopY = 0
                ScrollChoose = True
            End If

            ' Removes the fixed-layout controls TlpOne0 to TlpOne3, TlpGaros and TlpGrosa by name;
            ' the ContainsKey checks make this harmless when they are already gone.
            For tttt = 0 To 3
                If PnlSet.Controls.ContainsKey("TlpOne" & CStr(tttt)) = True Then
                    PnlSet.Controls.RemoveByKey("TlpOne" & CStr(tttt))
                End If
            Next tttt

            If PnlSet.Controls.ContainsKey("TlpGaros") = True Then
                PnlSet.Controls.RemoveByKey("TlpGaros")
            End If
            If PnlSet.Controls.ContainsKey("TlpGrosa") = True Then
                PnlSet.Controls.RemoveByKey("TlpGrosa")
            End If

        End If

        ttt = 0

        ' Row heights are fractions of PnlSetH that add up to 100 percent: Big 8/46/46, Full
        ' 14/44/42, Small 10/45/45. For example, PnlSetH = 500 in Full gives 70, 220 and 210.
        If varaiables.SetSize = "Big" Then
            HTop = PnlSetH * 0.08
            HParent = PnlSetH * 0.46
            HChild = PnlSetH * 0.46
        End If
        If varaiables.SetSize = "Full" Then
            HTop = PnlSetH * 0.14
            HParent = PnlSetH * 0.44
            HChild = PnlSetH * 0.42
        End If


        If varaiables.SetSize = "Small" Then
            HTop = PnlSetH * 0.1
            HParent = PnlSetH * 0.45
            HChild = PnlSetH * 0.45
        End If

        ' Both zoomable views scale the panel by trckbarValue. With PnlSet at 1000x600 and
        ' trckbarValue 0.9, PnlSetW = 900, PnlSetH = 540, PnlSetWL = (100 / 2) * 0.9 = 45 and
        ' PnlSetHT = 27. PWw and PHh are multiplied in place, so repeated calls compound the
        ' factor.
        If varaiables.SetSize = "Seq" Or varaiables.SetSize = "Map" Then

            Dim PnlSetHLast, PnlSetWLast As Integer
            PnlSetHLast = PnlSet.Height
            PnlSetWLast = PnlSet.Width

            PnlSetH = PnlSetHLast * trckbarValue
            PnlSetW = CInt(PnlSetWLast * trckbarValue)

            PWw = PWw * trckbarValue
            PHh = PHh * trckbarValue

            PnlSetWL = ((PnlSetWLast - PnlSetW) / 2) * trckbarValue
            PnlSetHT = ((PnlSetHLast - PnlSetH) / 2) * trckbarValue

            ' Seq and Map use the Full proportions 14/44/42, the same percentages given to the
            ' tlpSet rows further down.
            HTop = PnlSetH * 0.14
            HParent = PnlSetH * 0.44
            HChild = PnlSetH * 0.42

            PnlHisAndVid.Visible = False

            BtnSaveMap.Enabled = True
            BtnNewMap.Enabled = True

        End If

        If varaiables.SetSize = "Seq" Then

            Dim f As Integer

            ' ReDim Preserve raises the upper bound of tlpSet and tlpFam to 1000 and keeps the
            ' existing cards; the other per-card arrays used here are not resized.
            dLast = 1000
            ReDim Preserve tlpSet(dLast)
            oLast = 1000
            ReDim Preserve tlpFam(oLast)

            ' "up" adds a card at mainTTTT - 1 and makes it the new top of the range. If the
            ' clicked card is not already the top, every card above it is disposed first and Dnum
            ' is reduced for each one, so the range is cut back before the new card is attached.
            If SetDorDownOrUp = "up" Then

                If mainTTTT = tlpFamUp Then

                    tlpFamNum = mainTTTT - 1
                    tlpFamUp = tlpFamNum

                    tlpFam(tlpFamNum) = New TableLayoutPanel
                    tlpFam(tlpFamNum).Size = New Size(PnlSetW, PnlSetH)

                    tlpFamP(tlpFamNum) = tlpFamNum

                    f = 0

                    ' Restacks the range one panel height apart. With tlpFamUp = 99, tlpFamDown =
                    ' 101 and PnlSetH = 540, the cards land at Y = 0, 540 and 1080, all at X =
                    ' PnlSetWL.
                    For e = tlpFamUp To tlpFamDown
                        f = f + 1
                        tlpFam(e).Location = New Point(PnlSetWL, (PnlSetH * (f - 1)))
                    Next e

                    ' tlpTopYScroll is -1 after a top insert and Dnum + 1 otherwise. Dnum here is
                    ' still the count from before this call, because it is only recomputed after
                    ' all the branches.
                    tlpTopYScroll = -1

                Else

                    For dd = mainTTTT - 1 To tlpFamUp Step -1
                        If PnlSet.Controls.ContainsKey("tlpFam" & CStr(dd)) = True Then
                            PnlSet.Controls("tlpFam" & CStr(dd)).Dispose()
                            Dnum = Dnum - 1
                        End If
                    Next dd

                    tlpFamNum = mainTTTT - 1
                    tlpFamUp = tlpFamNum

                    tlpFam(tlpFamNum) = New TableLayoutPanel
                    tlpFam(tlpFamNum).Size = New Size(PnlSetW, PnlSetH)

                    tlpFamP(tlpFamNum) = tlpFamNum

                    f = 0

                    For e = tlpFamUp To tlpFamDown
                        f = f + 1
                        tlpFam(e).Location = New Point(PnlSetWL, (PnlSetH * (f - 1)))
                    Next e

                    tlpTopYScroll = -1
                End If

            End If


            ' "down" mirrors "up": cards below the clicked one are disposed, then the new card
            ' goes at mainTTTT + 1 and becomes tlpFamDown.
            If SetDorDownOrUp = "down" Then

                If mainTTTT = tlpFamDown Then

                    tlpFamNum = mainTTTT + 1
                    tlpFamDown = tlpFamNum

                    tlpFam(tlpFamNum) = New TableLayoutPanel
                    tlpFam(tlpFamNum).Size = New Size(PnlSetW, PnlSetH)

                    tlpFamP(tlpFamNum) = tlpFamNum

                    f = 0

                    For e = tlpFamUp To tlpFamDown
                        f = f + 1
                        tlpFam(e).Location = New Point(PnlSetWL, (PnlSetH * (f - 1)))
                    Next e

                    tlpTopYScroll = Dnum + 1

                Else

                    ' Disposing a card also removes it from PnlSet, so the name lookup stops
                    ' finding it; its tlpFam slot is only overwritten if it falls on the new
                    ' index.
                    For dd = mainTTTT + 1 To tlpFamDown
                        If PnlSet.Controls.ContainsKey("tlpFam" & CStr(dd)) = True Then
                            PnlSet.Controls("tlpFam" & CStr(dd)).Dispose()
                            Dnum = Dnum - 1
                        End If
                    Next dd

                    tlpFamNum = mainTTTT + 1
                    tlpFamDown = tlpFamNum

                    tlpFam(tlpFamNum) = New TableLayoutPanel
                    tlpFam(tlpFamNum).Size = New Size(PnlSetW, PnlSetH)

                    tlpFamP(tlpFamNum) = tlpFamNum

                    f = 0

                    For e = tlpFamUp To tlpFamDown
                        f = f + 1
                        tlpFam(e).Location = New Point(PnlSetWL, (PnlSetH * (f - 1)))
                    Next e

                    tlpTopYScroll = Dnum + 1

                End If

            End If

            ' "non" starts a fresh sequence at index 100, which leaves room to grow upward toward
            ' 0 and downward toward the array bound of 1000.
            If SetDorDownOrUp = "non" Then

                tlpFamNum = 100
                tlpFamUp = 100
                tlpFamDown = 100

                tlpFam(tlpFamNum) = New TableLayoutPanel
                tlpFam(tlpFamNum).Size = New Size(PnlSetW, PnlSetH)
                tlpFam(tlpFamNum).Location = New Point(PnlSetWL, 0)

                tlpFamP(tlpFamNum) = tlpFamNum

                tlpTopYScroll = Dnum + 1

            End If

            ' "LoadSeq" only creates the panel at the current tlpFamNum; its size and location are
            ' not set here.
            If SetDorDownOrUp = "LoadSeq" Then
                tlpFam(tlpFamNum) = New TableLayoutPanel
                tlpFamP(tlpFamNum) = tlpFamNum
            End If

            ' Dnum becomes the card count of the range; for example, Up 99 and Down 101 give 3.
            Dnum = tlpFamDown - tlpFamUp + 1

            ' The card gets its name only after CopyAllFamilyInfo. The name "tlpFam" plus its
            ' index is what every ContainsKey and name comparison in this file looks for, and the
            ' Tag repeats the index.
            Call CopyAllFamilyInfo()

            tlpFamId(tlpFamNum) = varaiables.loadedFamId
            tlpFam(tlpFamNum).Tag = tlpFamNum
            tlpFam(tlpFamNum).Name = "tlpFam" & CStr(tlpFamNum)
            tlpFam(tlpFamNum).CellBorderStyle = TableLayoutPanelCellBorderStyle.Inset

            PnlSet.Controls.Add(tlpFam(tlpFamNum))

            ' The inner tlpSet fills its card through Dock.Fill and splits it into three
            ' percentage rows of 14, 44 and 42.
            tlpSet(tlpFamNum) = New TableLayoutPanel
            tlpSet(tlpFamNum).RowCount = 3
            tlpSet(tlpFamNum).RowStyles.Add(New RowStyle(SizeType.Percent, 14))
            tlpSet(tlpFamNum).RowStyles.Add(New RowStyle(SizeType.Percent, 44))
            tlpSet(tlpFamNum).RowStyles.Add(New RowStyle(SizeType.Percent, 42))

            tlpFam(tlpFamNum).Controls.Add(tlpSet(tlpFamNum))
            tlpSet(tlpFamNum).Dock = DockStyle.Fill
            tlpSet(tlpFamNum).CellBorderStyle = TableLayoutPanelCellBorderStyle.None

            PnlSet.AutoScroll = True
        End If

        ' Map cards are placed freely. Each card's rectangle is stored in column 0 of
        ' tlpFamRemLocationL/T/W/H, and l, t, w, h start from the clicked card's stored rectangle
        ' when mainTTTT is nonzero.
        If varaiables.SetSize = "Map" Then

            Dim l, t, w, h As Integer

            dLast = 1000
            ReDim Preserve tlpSet(dLast)
            oLast = 1000
            ReDim Preserve tlpFam(oLast)

            If mainTTTT <> 0 Then

                l = tlpFamRemLocationL(mainTTTT, 0)
                t = tlpFamRemLocationT(mainTTTT, 0)
                w = tlpFamRemLocationW(mainTTTT, 0)
                h = tlpFamRemLocationH(mainTTTT, 0)

            End If

            ManualDrag = True

            ' Outside map loading, once tlpFamDown exceeds 4 every new card is forced to "add".
            ' That branch ignores up and down and parks a 300x220 card at X = PnlSetW + 300, at
            ' the clicked card's top, or at 100 when mainTTTT is 0.
            If SetDorDownOrUp <> "LoadMap" Then

                If tlpFamDown > 4 Then
                    SetDorDownOrUp = "add"
                End If

            End If

            If SetDorDownOrUp = "add" Then

                l = PnlSetW + 300

                If mainTTTT <> 0 Then

                    t = tlpFamRemLocationT(mainTTTT, 0)

                Else

                    t = 100

                End If

                w = 300
                h = 220

                ' In Map the new card always takes the next index after the bottom, so indexes
                ' only grow from 1 upward, unlike Seq.
                tlpFamDown = tlpFamDown + 1
                tlpFamNum = tlpFamDown

                ' The derived value, one below the clicked card's, goes into FamSetNumDown.
                ' tlpFamSet for the new card is then replaced by tlpFamSetNum.
                tlpFamSet(tlpFamNum) = tlpFamSet(mainTTTT) - 1
                FamSetNumDown = tlpFamSet(tlpFamNum)

                tlpFam(tlpFamNum) = New TableLayoutPanel
                tlpFam(tlpFamNum).Size = New Size(w, h)

                tlpFamRemLocationW(tlpFamNum, 0) = w
                tlpFamRemLocationH(tlpFamNum, 0) = h

                tlpFamP(tlpFamNum) = tlpFamNum

                tlpFamSet(tlpFamNum) = tlpFamSetNum

                tlpFam(tlpFamNum).Location = New Point(l, t)

                tlpFamRemLocationL(tlpFamNum, 0) = l
                tlpFamRemLocationT(tlpFamNum, 0) = t

            End If

            ' "up" gives the new card the clicked card's size and moves it to the top. Every other
            ' card in the range is pushed down one card height plus 10 pixels and right 10 pixels
            ' from its stored left edge.
            If SetDorDownOrUp = "up" Then

                tlpFamDown = tlpFamDown + 1
                tlpFamNum = tlpFamDown
                tlpFamSet(tlpFamNum) = tlpFamSet(mainTTTT) - 1

                FamSetNumDown = tlpFamSet(tlpFamNum)

                tlpFam(tlpFamNum) = New TableLayoutPanel
                tlpFamRemLocationW(tlpFamNum, 0) = w
                tlpFamRemLocationH(tlpFamNum, 0) = h

                tlpFam(tlpFamNum).Size = New Size(w, h)

                tlpFamP(tlpFamNum) = tlpFamNum

                tlpFamSet(tlpFamNum) = tlpFamSetNum

                DorNum = DorSetNumDown - DorSetNumUp + 1

                ' This scan raises maxFamInDor to the largest tlpFamInDor value from DorSetNumUp
                ' to DorSetNumDown; it never lowers it.
                For DorNumP = DorSetNumUp To DorSetNumDown

                    If maxFamInDor < tlpFamInDor(DorNumP) Then
                        maxFamInDor = tlpFamInDor(DorNumP)
                    End If

                Next DorNumP

                Dim Lx, Ty As Integer

                ' Only MapIUser values 21 and 22 move the new card. With l = 200 and w = 300,
                ' value 21 gives Lx = 200 + 150 + 10 = 360. For any other value Lx and Ty stay 0
                ' and the control keeps its default location.
                If MapIUser = 21 Then

                    Lx = l + w / 2 + 10
                    Ty = 10

                    tlpFam(tlpFamNum).Location = New Point(Lx, Ty)

                End If

                If MapIUser = 22 Then

                    Lx = 10
                    Ty = 10

                    tlpFam(tlpFamNum).Location = New Point(Lx, Ty)

                End If

                tlpFamRemLocationL(tlpFamNum, 0) = Lx
                tlpFamRemLocationT(tlpFamNum, 0) = Ty

                ' The cards are restacked in index order starting below Ty. With h = 220 and the
                ' new card at Ty = 10, the others go to 240, 470, and so on, each 230 pixels below
                ' the previous.
                For c = tlpFamUp To tlpFamDown

                    If c <> tlpFamNum Then

                        Lx = tlpFamRemLocationL(c, 0) + 10
                        Ty = Ty + h + 10

                        tlpFam(c).Location = New Point(Lx, Ty)

                        tlpFamRemLocationL(c, 0) = Lx
                        tlpFamRemLocationT(c, 0) = Ty

                    End If

                Next c

                ' The scroll area is sized as if the cards sat on a diagonal; 4 cards of 300x220
                ' ask for 1200x880.
                Dim alld As Integer
                alld = (tlpFamDown - tlpFamUp) + 1

                PnlSet.AutoScrollMinSize = New System.Drawing.Size((w * alld), (h * alld))

            End If

            ' "down" copies the clicked card's size and places the new card half a width right and
            ' one height plus 10 below it. With l = 200, t = 100, w = 300 and h = 220, it lands at
            ' (360, 330).
            If SetDorDownOrUp = "down" Then

                tlpFamDown = tlpFamDown + 1
                tlpFamNum = tlpFamDown
                tlpFamSet(tlpFamNum) = tlpFamSet(mainTTTT) + 1

                FamSetNumDown = tlpFamSet(tlpFamNum)

                tlpFam(tlpFamNum) = New TableLayoutPanel
                tlpFamRemLocationW(tlpFamNum, 0) = w
                tlpFamRemLocationH(tlpFamNum, 0) = h

                tlpFam(tlpFamNum).Size = New Size(w, h)

                tlpFamP(tlpFamNum) = tlpFamNum

                tlpFamSet(tlpFamNum) = tlpFamSetNum

                If varaiables.m_StrChildNum / 2 >= MapIUser Then
                    tlpFam(tlpFamNum).Location = New Point((l + w / 2) + 10, t + h + 10)
                Else
                    tlpFam(tlpFamNum).Location = New Point((l + w / 2) + 10, t + h + 10)
                End If
                ' The stored location is read back from the control, so it matches the integer
                ' position actually applied after w / 2 produced a Double.
                tlpFamRemLocationL(tlpFamNum, 0) = tlpFam(tlpFamNum).Left
                tlpFamRemLocationT(tlpFamNum, 0) = tlpFam(tlpFamNum).Top

            End If

            ' "non" starts a map with one card at index 1. It sets the set and Dor counters to 100
            ' and counts the card in tlpFamInDor(100).
            If SetDorDownOrUp = "non" Then

                tlpFamNum = 1
                tlpFamSetNum = 100
                tlpFamSet(tlpFamNum) = tlpFamSetNum

                tlpDorSetNum = 100
                tlpDorSet(tlpFamNum) = tlpDorSetNum
                DorSetNumUp = 100
                DorSetNumDown = 100

                tlpFamInDor(tlpDorSetNum) = tlpFamInDor(tlpDorSetNum) + 1

                tlpFamUp = 1
                tlpFamDown = 1

                FamSetNumUp = 100
                FamSetNumDown = 100

                tlpFam(tlpFamNum) = New TableLayoutPanel
                ' l and t come from the new panel's default size, before it is resized to PnlSetW
                ' x PnlSetH two steps later.
                l = (PnlSetW - tlpFam(tlpFamNum).Width) / 2
                t = (PnlSetH - tlpFam(tlpFamNum).Height) / 2
                w = PnlSetW
                h = PnlSetH

                tlpFamRemLocationL(tlpFamNum, 0) = l
                tlpFamRemLocationT(tlpFamNum, 0) = t
                tlpFamRemLocationW(tlpFamNum, 0) = w
                tlpFamRemLocationH(tlpFamNum, 0) = h

                tlpFam(tlpFamNum).Size = New Size(w, h)

                tlpFam(tlpFamNum).Location = New Point(l, t)

                tlpFamP(tlpFamNum) = tlpFamNum
                tlpFamSet(tlpFamNum) = tlpFamSetNum

                ' The first map card switches ManualDrag off and resets the zoom to 0.9, with the
                ' track bar set to 90 to match.
                ManualDrag = False

                trckbarValue = 0.9
                TrackBar2.Value = 90


            End If

            ' "LoadMap" only creates the bare panel; its size and location are not set here.
            If SetDorDownOrUp = "LoadMap" Then

                tlpFam(tlpFamNum) = New TableLayoutPanel
                tlpFamP(tlpFamNum) = tlpFamNum
                tlpFamSet(tlpFamNum) = tlpFamSetNum

                ManualDrag = False

            End If


            Call CopyAllFamilyInfo()

            tlpFamId(tlpFamNum) = varaiables.loadedFamId
            tlpFam(tlpFamNum).Tag = tlpFamNum
            tlpFam(tlpFamNum).Name = "tlpFam" & CStr(tlpFamNum)
            ' Only Map cards get these handlers, so only they can be dragged, resized or given the
            ' context menu.
            AddHandler tlpFam(tlpFamNum).MouseDown, AddressOf tlpFamMouseDown
            AddHandler tlpFam(tlpFamNum).MouseMove, AddressOf tlpFamMouseMove
            AddHandler tlpFam(tlpFamNum).MouseUp, AddressOf tlpFamMouseUp
            AddHandler tlpFam(tlpFamNum).MouseLeave, AddressOf tlpFamMouseLeave

            tlpFam(tlpFamNum).CellBorderStyle = TableLayoutPanelCellBorderStyle.Inset
            PnlSet.Controls.Add(tlpFam(tlpFamNum))

            tlpSet(tlpFamNum) = New TableLayoutPanel
            tlpSet(tlpFamNum).RowCount = 3
            tlpSet(tlpFamNum).RowStyles.Add(New RowStyle(SizeType.Percent, 14))
            tlpSet(tlpFamNum).RowStyles.Add(New RowStyle(SizeType.Percent, 44))
            tlpSet(tlpFamNum).RowStyles.Add(New RowStyle(SizeType.Percent, 42))

            tlpFam(tlpFamNum).Controls.Add(tlpSet(tlpFamNum))
            tlpSet(tlpFamNum).Dock = DockStyle.Fill
            tlpSet(tlpFamNum).CellBorderStyle = TableLayoutPanelCellBorderStyle.None

        End If

        ' With the card built, the four passes run in a fixed order: Top, Parents over 1 to 2,
        ' Child1 over 1 to cFamNum, then On. Seq and Map use the Seq variants of the first three.
        m_StrChildNumX(tlpFamNum) = varaiables.m_StrChildNum
        cFamNumSet = "Top"

        If varaiables.SetSize = "Map" Or varaiables.SetSize = "Seq" Then
            aoTopSetupSeq()
        Else
            aoTopSetup()
        End If

        cFamNumSetStart = 1
        cFamNumSetEnd = 2

        cFamNumSetStartC = 1
        cFamNumSetEndC = 2

        cFamNumSet = "Parents"

        If varaiables.SetSize = "Map" Or varaiables.SetSize = "Seq" Then
            aoParentSetupSeq()
        Else
            aoParentSetup()
        End If

        cFamNumSet = "Child1"

        cFamNumSetStart = 1
        cFamNumSetEnd = cFamNum

        cFamNumSetStartC = 1
        cFamNumSetEndC = cFamNum

        If varaiables.SetSize = "Map" Or varaiables.SetSize = "Seq" Then
            aoChildSetupSeq()
        Else
            aoChildSetup()
        End If

        cFamNumSet = "On"

        If varaiables.SetSize = "Map" Or varaiables.SetSize = "Seq" Then
            aoOnSetup()
        Else
            aoOnSetup()
        End If

        btnShowEdit()
        ShowControlButtons()

        ' Seq and Map views reapply the zoom afterwards unless a map or seq is being loaded.
        If (varaiables.SetSize = "Map" Or varaiables.SetSize = "Seq") And loadMap = False And loadSeq = False Then
            Call trackNewVal()
        End If

    End Sub

    ''' <summary>
    ''' Leaving a card restores the arrow cursor and sets SizeMove to "non", which ends any drag or
    ''' resize in progress.
    ''' </summary>
    Private Sub tlpFamMouseLeave()

        Me.Cursor = Cursors.Arrow
        SizeMove = "non"

    End Sub

    ''' <summary>
    ''' Finds the pressed card by comparing its Name with each "tlpFam" index in the range. It keeps
    ''' the index in iCntl and the press point in beginX and beginY, then sets a drag mode from
    ''' where the press landed.
    ''' </summary>
    Private Sub tlpFamMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown

        Dim tlpFamC As TableLayoutPanel

        tlpFamC = TryCast(sender, TableLayoutPanel)
        If tlpFamC Is Nothing Then Exit Sub

        Dim cnt As Integer

        For cnt = tlpFamUp To tlpFamDown

            If tlpFamC.Name = "tlpFam" & CStr(cnt) Then

                iCntl = cnt

                ' A right click builds the context menu and leaves the loop before any drag mode
                ' or selection change is set.
                If e.Button = Windows.Forms.MouseButtons.Right Then

                    AddContextMenu()
                    Exit For

                End If

                beginX = e.X
                beginY = e.Y

                tlpFamC = DirectCast(sender, TableLayoutPanel)

                ' Shift or Ctrl turns multi-select on and toggles the card's flag; a selected card
                ' turns AliceBlue and a deselected one LightBlue.
                If My.Computer.Keyboard.ShiftKeyDown = True Or My.Computer.Keyboard.CtrlKeyDown = True Then

                    multiSelect = True
                    BtnMultiSelectCancel.Enabled = True

                    If tlpFamSelect(iCntl) = False Then
                        tlpFamSelect(iCntl) = True
                        tlpFamC.BackColor = Color.AliceBlue
                    Else
                        tlpFamSelect(iCntl) = False
                        tlpFamC.BackColor = Color.LightBlue
                    End If
                End If

                ' The edge zones reach 10 pixels either side of the right and bottom edges. On a
                ' 300x220 card, a press at (295, 215) gives "sizeA", (295, 100) "sizeW", (100,
                ' 215) "sizeH", and anywhere else "move".
                If (e.X <= tlpFamC.Width + 10 And e.X >= tlpFamC.Width - 10) And (e.Y <= tlpFamC.Height + 10 And e.Y >= tlpFamC.Height - 10) Then

                    tlpFamC.Cursor = Cursors.SizeNWSE
                    SizeMove = "sizeA"
                ElseIf e.X <= tlpFamC.Width + 10 And e.X >= tlpFamC.Width - 10 Then

                    tlpFamC.Cursor = Cursors.SizeWE
                    SizeMove = "sizeW"

                ElseIf e.Y <= tlpFamC.Height + 10 And e.Y >= tlpFamC.Height - 10 Then

                    tlpFamC.Cursor = Cursors.SizeNS
                    SizeMove = "sizeH"

                Else

                    tlpFamC.Cursor = Cursors.SizeAll
                    SizeMove = "move"

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Labels come from aLang, with Hebrew and English set explicitly; for any other code the items
    ''' stay blank. The finished menu is attached to the card at iCntlRC.
    ''' </summary>
    Private Sub AddContextMenu()

        Dim contextMnu As New ContextMenu()

        Dim item1Cut, item2Color, item3Front As New MenuItem()
        item1Cut.Text = ""
        item2Color.Text = ""
        item3Front.Text = ""


        If varaiables.aLang = "Heb" Then
            item1Cut.Text = "הסר משפחה"
        End If

        If varaiables.aLang = "Eng" Then
            item1Cut.Text = "Remove Family"
        End If

        If varaiables.aLang = "Heb" Then
            item2Color.Text = "החלף צבע"
        End If

        If varaiables.aLang = "Eng" Then
            item2Color.Text = "Change Color"
        End If

        If varaiables.aLang = "Heb" Then
            item3Front.Text = "הבא קדימה"
        End If

        If varaiables.aLang = "Eng" Then
            item3Front.Text = "Bring to Front"
        End If

        AddHandler item1Cut.Click, AddressOf menuItem1Cut_Click
        AddHandler item2Color.Click, AddressOf menuItem2Color_Click
        AddHandler item3Front.Click, AddressOf menuItem3Front_Click

        contextMnu.MenuItems.Add(item1Cut)
        contextMnu.MenuItems.Add(item2Color)
        contextMnu.MenuItems.Add(item3Front)

        tlpFam(iCntlRC).ContextMenu = contextMnu

    End Sub

    ''' <summary>
    ''' Hide only hides the control; it stays in tlpFam and PnlSet, and the hidden state is recorded
    ''' under MapChangeNum.
    ''' </summary>
    Private Sub menuItem1Cut_Click()

        tlpFam(iCntlRC).Hide()

        tlpFamHide(iCntlRC, MapChangeNum) = "Hide"

    End Sub

    ''' <summary>
    ''' Preloads 16 custom colour slots and opens the full dialog. On OK the card's colour is stored
    ''' as its ARGB integer in text form under MapChangeNum, and a second entry goes under column
    ''' 1000.
    ''' </summary>
    Private Sub menuItem2Color_Click()

        tmrMessageStop()

        Dim colorTable(15) As Integer, NewColor As String
        Dim newColorNum As Integer

        colorTable(0) = 255
        colorTable(1) = 4607
        colorTable(2) = 8959
        colorTable(3) = 13311
        colorTable(4) = 17663
        colorTable(5) = 22015
        colorTable(6) = 26367
        colorTable(7) = 30719
        colorTable(8) = 35071
        colorTable(9) = 39423
        colorTable(10) = 43775
        colorTable(11) = 48127
        colorTable(12) = 52479
        colorTable(13) = 56831
        colorTable(14) = 61183
        colorTable(15) = 65535


        ColorDialog1.CustomColors = colorTable

        ColorDialog1.FullOpen = True

        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then


            NewColor = ColorDialog1.Color.ToString

            tlpFam(iCntlRC).BackColor = ColorDialog1.Color

            newColorNum = tlpFam(iCntlRC).BackColor.ToArgb

            tlpFamColor(iCntlRC, MapChangeNum) = CStr(newColorNum)

            tlpFamColor(iCntl, 1000) = CStr(newColorNum)

        End If

    End Sub

    ''' <summary>
    ''' BringToFrontNum only ever increases, so each raise records a higher number than the one
    ''' before, and the stored numbers give the order in which cards were raised.
    ''' </summary>
    Private Sub menuItem3Front_Click()

        tlpFam(iCntlRC).BringToFront()

        BringToFrontNum = BringToFrontNum + 1

        tlpFamFront(iCntlRC, MapChangeNum) = CStr(BringToFrontNum)

    End Sub

End Class
