' Builds, for one family slot indexed by tlpFamNum, a two-row, seven-column header strip:
' navigation buttons flank a central parent-name label, with the wedding date under it. The strip
' is then placed into tlpSet(tlpFamNum). It also handles hovering over and clicking the
' parent-name and date labels, which open picture dialogs, and holds helpers that open modal
' dialogs with right-to-left layout chosen from aLang and aLangRtl. aoTopSetupSeq only reads
' per-family map arrays filled elsewhere and writes the new controls back into form-level arrays
' indexed by tlpFamNum. The label Enter and Leave handlers share the InPic flag, so a tooltip is
' set once per hover and re-armed on leave.
Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs tlpFamNum, the per-family maps and tlpSet(tlpFamNum) to be ready before the call. Any
    ''' earlier controls in the same array slots are replaced, not removed.
    ''' </summary>
    Private Sub aoTopSetupSeq()
        Dim RwWFamNum As Integer
        'Sizing the controls

        Dim cColWTotal As Integer

        Dim RwWFam As Integer

        ' Integer width minus a 10-pixel margin. After the division below it becomes the width of
        ' the column 2 and 6 panels; for example, a form 1010 wide gives 1000, then 100.
        cColWTotal = Me.Width - 10

        RwWFamNum = RwWFam
        ' Side buttons in columns 2 and 6 are made half this height.
        lhTop = HTop
        TlpT(tlpFamNum) = New TableLayoutPanel
        TlpT(tlpFamNum).Name = "TlpC" & tlpFamNum
        TlpT(tlpFamNum).Dock = DockStyle.Fill
        TlpT(tlpFamNum).ColumnCount = 7

        ' "/" gives a Double, which is rounded back into the Integer, so a width of 1005 becomes
        ' 99.5, then 100.
        cColWTotal = cColWTotal / 10

        Dim colWid As Single = (PnlSetW / 7)

        Dim ii As Integer

        Dim cColW As Integer

        ' Column weights are 0.6, 1.1, 1.3, 4, 1.3, 1.1 and 0.6 times PnlSetW/7, each rounded into
        ' the Integer cColW. With PnlSetW = 700, cColW is 60, 110, 130, 400, 130, 110, 60, and the
        ' stored percents are cColW*10/700, such as 0.857 and 5.714. Only their 6:11:13:40:13:11:6
        ' ratio decides the split.
        For ii = 1 To 7
            If ii = 1 Or ii = 7 Then
                cColW = colWid * 0.6
            End If
            If ii = 2 Or ii = 6 Then
                cColW = colWid * 1.1
            End If
            If ii = 3 Or ii = 5 Then
                cColW = colWid * 1.3
            End If
            If ii = 4 Then
                cColW = colWid * 4
            End If
            TlpT(tlpFamNum).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, ((cColW * 10) / PnlSetW)))
        Next

        ' Row 0 holds the buttons and the name label; row 1 holds only the wedding date, under the
        ' name.
        TlpT(tlpFamNum).RowStyles.Add(New RowStyle(SizeType.Percent, 80))
        TlpT(tlpFamNum).RowStyles.Add(New RowStyle(SizeType.Percent, 20))
        TlpT(tlpFamNum).RowCount = 2

        ' ii is the 1-based column, placed at ii-1. Columns 3 and 5 get slots 21 and 22, columns 2
        ' and 6 get slots 23 and 24, column 4 gets the name label, and columns 1 and 7 stay empty.
        For ii = 1 To 7
            Dim Xii As Integer
            Dim hgt As Integer
            Dim wid As Integer

            If ii = 3 Or ii = 5 Then
                If ii = 3 Then
                    Xii = 21
                End If
                If ii = 5 Then
                    Xii = 22
                End If

                ' With only the father set, slot 22 (column 5) is not built; with only the mother
                ' set, slot 21 (column 3) is not built. The jump lands just before Next, so that
                ' column stays empty.
                If ii = 5 And m_StrParentOneSet = "Father" Then
                    GoTo SkipBtnSeq
                End If
                If ii = 3 And m_StrParentOneSet = "Mother" Then
                    GoTo SkipBtnSeq
                End If
                ' Each slot is a panel filling the cell, a button filling the panel, and a small
                ' icon button inside that button.
                arrBtnX(Xii, tlpFamNum) = New Button
                arrPnlNextX(Xii, tlpFamNum) = New Panel
                arrBtnNextX(Xii, tlpFamNum) = New Button

                With arrPnlNextX(Xii, tlpFamNum)
                    .Dock = DockStyle.Fill
                    TlpT(tlpFamNum).Controls.Add(arrPnlNextX(Xii, tlpFamNum), ii - 1, 0)
                End With

                With arrBtnX(Xii, tlpFamNum)
                    .Dock = DockStyle.Fill
                    .Name = "Btn" & Xii & "," & tlpFamNum
                    .Font = New System.Drawing.Font("Tahoma", 12, FontStyle.Bold)
                    ' Button text comes from m_StrUsersNameMap for this slot and family.
                    .Text = m_StrUsersNameMap(Xii, tlpFamNum)
                    arrPnlNextX(Xii, tlpFamNum).Controls.Add(arrBtnX(Xii, tlpFamNum))
                End With

                With arrBtnNextX(Xii, tlpFamNum)
                    .Name = "arrBtnNextX" & Xii & "" & tlpFamNum


                    ' findIfIconExist talks through shared fields: findIfIconExistStr is set
                    ' before the call and findIfIconExistBoolean is read right after. A zero load
                    ' id shows FB_End and any other value FB_Up. If the file is missing, the
                    ' button has no image.
                    If m_StrUsersLoadFamIdMap(Xii, tlpFamNum) = 0 Then
                        findIfIconExistStr = FBIconPath & "\FB_End.png"
                        findIfIconExist()
                        If findIfIconExistBoolean = True Then
                            .BackgroundImage = System.Drawing.Image.FromFile(findIfIconExistStr)
                        End If
                    Else
                        findIfIconExistStr = FBIconPath & "\FB_Up.png"
                        findIfIconExist()
                        If findIfIconExistBoolean = True Then
                            .BackgroundImage = System.Drawing.Image.FromFile(findIfIconExistStr)
                        End If
                    End If
                    .BackgroundImageLayout = ImageLayout.Stretch
                    ' Width is set to the current height, so the icon button is square.
                    .Width = arrBtnNextX(Xii, tlpFamNum).Height


                    ' Slot 21's icon sits at the top-right of its host button, and its Right
                    ' anchor keeps it there as the docked button resizes. Slot 22's icon stays at
                    ' the top-left.
                    If Xii = 21 Then
                        .Location = New Point(arrBtnX(Xii, tlpFamNum).Width - arrBtnNextX(Xii, tlpFamNum).Width, 0)
                        .Anchor = AnchorStyles.Top Or AnchorStyles.Right
                    End If
                    If Xii = 22 Then
                        .Location = New Point(0, 0)
                    End If
                    arrBtnX(Xii, tlpFamNum).Controls.Add(arrBtnNextX(Xii, tlpFamNum))

                End With


                ' Every slot shares these handlers; the button Name "Btn{Xii},{tlpFamNum}" carries
                ' which slot and family was used.
                AddHandler arrBtnX(Xii, tlpFamNum).Click, AddressOf HandleDynamicButtonClickMap
                AddHandler arrBtnX(Xii, tlpFamNum).MouseMove, AddressOf HandleDynamicButtonMouseMoveMap
                AddHandler arrBtnX(Xii, tlpFamNum).MouseLeave, AddressOf HandleDynamicButtonMouseLeaveMap
            End If

            ' Columns 2 and 6 are not docked. Their panels and buttons get a fixed size of
            ' cColWTotal by half of lhTop.
            If ii = 2 Or ii = 6 Then
                If ii = 2 Then
                    Xii = 23
                End If
                If ii = 6 Then
                    Xii = 24
                End If


                arrBtnX(Xii, tlpFamNum) = New Button
                arrPnlNextX(Xii, tlpFamNum) = New Panel
                arrBtnNextX(Xii, tlpFamNum) = New Button


                With arrPnlNextX(Xii, tlpFamNum)
                    .Size = New System.Drawing.Size(cColWTotal, lhTop * 0.5)
                    ' Each Anchor assignment replaces the last, so panel 23 ends anchored only
                    ' Right and panel 24 only Left.
                    .Anchor = AnchorStyles.Top
                    .Anchor = AnchorStyles.Bottom
                    If Xii = 23 Then
                        .Anchor = AnchorStyles.Right
                    End If
                    If Xii = 24 Then
                        .Anchor = AnchorStyles.Left
                    End If
                    TlpT(tlpFamNum).Controls.Add(arrPnlNextX(Xii, tlpFamNum), ii - 1, 0)
                    hgt = .Height
                    wid = .Width

                End With


                With arrBtnX(Xii, tlpFamNum)
                    .Size = New System.Drawing.Size(cColWTotal, lhTop * 0.5)
                    .Name = "Btn" & Xii & "," & tlpFamNum
                    .Anchor = AnchorStyles.Top
                    If Xii = 23 Then
                        .Anchor = AnchorStyles.Right
                    End If
                    If Xii = 24 Then
                        .Anchor = AnchorStyles.Left
                    End If

                    .Font = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)

                    ' A value of 0 hides the panel, and -1 shows it with no text. A positive value
                    ' is a family id: it and the slot go into globals, loadFamilyMainInfo fills
                    ' g_StrAbaName, g_strLang, g_StrImaName and g_StrFamName, and these are read
                    ' at once, before any other load overwrites them. Any other negative value
                    ' leaves the panel at its default visibility.
                    If Xii = 23 Then
                        If m_StrAbaGarosMap(tlpFamNum) = 0 Then
                            arrPnlNextX(Xii, tlpFamNum).Visible = False
                        End If
                        If m_StrAbaGarosMap(tlpFamNum) = -1 Then
                            arrPnlNextX(Xii, tlpFamNum).Visible = True
                        End If
                        If m_StrAbaGarosMap(tlpFamNum) > 0 Then
                            g_StrFamId = m_StrAbaGarosMap(tlpFamNum)
                            g_StrUserGrosaOrGrosa = Xii
                            loadFamilyMainInfo()

                            .Text = g_StrAbaName & " " & g_strLang & g_StrImaName & vbCrLf & g_StrFamName
                            arrPnlNextX(Xii, tlpFamNum).Visible = True
                        End If
                    End If

                    ' Same rules as slot 23, driven by m_StrImaGrosaMap.
                    If Xii = 24 Then
                        If m_StrImaGrosaMap(tlpFamNum) = 0 Then
                            arrPnlNextX(Xii, tlpFamNum).Visible = False
                        End If
                        If m_StrImaGrosaMap(tlpFamNum) = -1 Then
                            arrPnlNextX(Xii, tlpFamNum).Visible = True
                        End If
                        If m_StrImaGrosaMap(tlpFamNum) > 0 Then
                            g_StrFamId = m_StrImaGrosaMap(tlpFamNum)
                            g_StrUserGrosaOrGrosa = Xii
                            loadFamilyMainInfo()

                            .Text = g_StrAbaName & " " & g_strLang & g_StrImaName & vbCrLf & g_StrFamName
                            arrPnlNextX(Xii, tlpFamNum).Visible = True
                        End If
                    End If
                    ' The button joins its panel only after its text and visibility are settled.
                    If Xii = 23 Then
                        arrPnlNextX(23, tlpFamNum).Controls.Add(arrBtnX(23, tlpFamNum))
                    End If
                    If Xii = 24 Then
                        arrPnlNextX(24, tlpFamNum).Controls.Add(arrBtnX(24, tlpFamNum))
                    End If
                End With

                With arrBtnNextX(Xii, tlpFamNum)
                    .Name = "arrBtnNextX" & Xii & "" & tlpFamNum

                    findIfIconExistStr = FBIconPath & "\FB_Up.png"
                    findIfIconExist()
                    If findIfIconExistBoolean = True Then
                        .BackgroundImage = System.Drawing.Image.FromFile(findIfIconExistStr)
                    End If
                    .BackgroundImageLayout = ImageLayout.Stretch
                    ' Height drops to 80% before width copies it, so the icon is a smaller square;
                    ' a height of 23 becomes 18 after rounding.
                    arrBtnNextX(Xii, tlpFamNum).Height = arrBtnNextX(Xii, tlpFamNum).Height * 0.8
                    .Width = arrBtnNextX(Xii, tlpFamNum).Height
                    If Xii = 23 Then
                        ' Slot 23's icon goes to the right edge of its fixed-width button; slot
                        ' 24's icon stays at the top-left.
                        .Location = New Point(arrBtnX(Xii, tlpFamNum).Width - arrBtnNextX(Xii, tlpFamNum).Width, 0)
                    End If
                    If Xii = 24 Then
                        .Location = New Point(0, 0)
                    End If
                    arrBtnX(Xii, tlpFamNum).Controls.Add(arrBtnNextX(Xii, tlpFamNum))
                End With


                AddHandler arrBtnX(Xii, tlpFamNum).Click, AddressOf HandleDynamicButtonClickMap
                AddHandler arrBtnX(Xii, tlpFamNum).MouseMove, AddressOf HandleDynamicButtonMouseMoveMap
                AddHandler arrBtnX(Xii, tlpFamNum).MouseLeave, AddressOf HandleDynamicButtonMouseLeaveMap

            End If


            If ii = 4 Then
                PnlParent = New Panel
                lblParentNameX(tlpFamNum) = New Label
                lblParentNameX(tlpFamNum).Dock = DockStyle.Fill

                ' The name label takes column 3 (the fourth column) of row 0, the widest column.
                TlpT(tlpFamNum).Controls.Add(lblParentNameX(tlpFamNum), 3, 0)
                ' One parent shows only that parent's name. Otherwise both names are joined with
                ' m_strLang, and m_StrImaFamName is added when m_StrShowBothFamName is True.
                ' StrFamilyName is a single form-level value, so the family built last is the one
                ' the picture dialogs later receive.
                If m_StrParentOneSet = "Father" Then
                    lblParentNameX(tlpFamNum).Text = m_StrAbaName & vbCrLf & m_StrFamName
                    StrFamilyName = m_StrAbaName & m_StrFamName
                ElseIf m_StrParentOneSet = "Mother" Then
                    lblParentNameX(tlpFamNum).Text = m_StrImaName & vbCrLf & m_StrFamName
                    StrFamilyName = m_StrImaName & m_StrFamName
                Else
                    If m_StrShowBothFamName = False Then
                        lblParentNameX(tlpFamNum).Text = m_StrAbaName & " " & m_strLang & m_StrImaName & vbCrLf & m_StrFamName
                        StrFamilyName = m_StrAbaName & " " & m_strLang & m_StrImaName & " " & m_StrFamName
                    Else
                        lblParentNameX(tlpFamNum).Text = m_StrAbaName & " " & m_strLang & m_StrImaName & vbCrLf & m_StrFamName & " - " & m_StrImaFamName
                        StrFamilyName = m_StrAbaName & " " & m_strLang & m_StrImaName & " " & m_StrFamName & " - " & m_StrImaFamName
                    End If
                End If
                lblParentNameX(tlpFamNum).Font = New System.Drawing.Font("Tahoma", 16, FontStyle.Bold)
                lblParentNameX(tlpFamNum).Dock = DockStyle.Fill
                lblParentNameX(tlpFamNum).TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                lblParentNameX(tlpFamNum).Name = "lblParentName" & tlpFamNum

                lblParentDateX(tlpFamNum) = New Label
                lblParentDateX(tlpFamNum).Name = "lblParentDate" & tlpFamNum
                ' When m_StrWedDate equals that literal, the date label is still created and named
                ' but never added to the table. Its text is set only for "Heb" and "Eng"; any
                ' other aLang leaves it empty.
                If m_StrWedDate <> "11/11/1111" Then
                    If aLang = "Heb" Then
                        lblParentDateX(tlpFamNum).Text = "התחתנו ב: " & m_StrWedDateStr
                    End If
                    If aLang = "Eng" Then
                        lblParentDateX(tlpFamNum).Text = "Merried In: " & m_StrWedDateStr
                    End If

                    lblParentDateX(tlpFamNum).Font = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)
                    lblParentDateX(tlpFamNum).TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                    lblParentDateX(tlpFamNum).Dock = DockStyle.Fill

                    TlpT(tlpFamNum).Controls.Add(lblParentDateX(tlpFamNum), 3, 1)
                End If

            End If
' Target of the skip above. It sits inside the loop, so the next column is still processed.
SkipBtnSeq:
        Next


        ' The finished strip goes into column 1, row 0 of this family's outer panel.
        tlpSet(tlpFamNum).Controls.Add(TlpT(tlpFamNum), 1, 0)

    End Sub
    ''' <summary>
    ''' HandlerCheck sets HandlerUse; when it is False, hovering over the form leaves the cursor
    ''' unchanged.
    ''' </summary>
    Private Sub BtnMemoryMouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseMove
        HandlerCheck()
        If HandlerUse = False Then
            Exit Sub
        End If


        Me.Cursor = Cursors.Hand

    End Sub
    Private Sub BtnMemoryMouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Stops the message timer first. For loadedFamId 47 or 55 nothing opens; otherwise video is
    ''' paused before the modal memory dialog opens.
    ''' </summary>
    Private Sub BtnMemoryMouseClick()
        tmrMessageStop()


        If loadedFamId = 47 Then
            Exit Sub
        End If
        If loadedFamId = 55 Then
            Exit Sub

        End If

        VideoPause()
        frmMemory.ShowDialog()

    End Sub

    ''' <summary>
    ''' Checks run in order: pending picture save, a visible save button, Seq or Map layout, then
    ''' Edit status (which shows an error). The dialog opens only when the family has pictures, and
    ''' the mode and family name are set in shared fields before it opens.
    ''' </summary>
    Private Sub LblParentNameClick()
        InAMiddelOfPicSave()
        If BtnSaveDragPic.Visible = True Then
            Exit Sub
        End If
        If SetSize = "Seq" Or SetSize = "Map" Then
            Exit Sub
        End If

        If Status = "Edit" Then
            Show20PicError()
            Exit Sub
        End If


        If p_StrFamilyPicturesMax > 0 Then
            FormFocus20PicsShow = "ShowFamilyPic"
            famUserStr20Pics = StrFamilyName
            frm20PicsShow()

        End If

    End Sub
    ''' <summary>
    ''' Hebrew, or English with aLangRtl set, lays the dialog out right-to-left. Disposing after
    ''' close makes the VB default instance build a new form on its next use.
    ''' </summary>
    Private Sub frm20PicsShow()
        tmrMessageStop()
        With frm20Pics
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No
            End If
            .ShowDialog()
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Not disposed after closing, so this default form instance and its state are kept between
    ''' openings; the same holds for the family, list, video and settings dialogs below.
    ''' </summary>
    Private Sub frmUserInfShow()
        tmrMessageStop()
        With FrmUserInf
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No

            End If
            .ShowDialog()
        End With

    End Sub
    Private Sub frmFamilyShow()
        tmrMessageStop()
        With frmFamily
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No

            End If
            .ShowDialog()
        End With

    End Sub
    Private Sub frmListShow()
        tmrMessageStop()
        With Frmlist
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No

            End If
            .ShowDialog()
        End With

    End Sub

    ''' <summary>
    ''' Disposed after closing, like the picture and history dialogs, so each opening starts from a
    ''' new instance.
    ''' </summary>
    Private Sub frmAddPicShow()
        tmrMessageStop()
        With frmAddPics
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No

            End If
            .ShowDialog()
            .Dispose()
        End With

    End Sub
    Private Sub frmEditPicShow()
        tmrMessageStop()
        With frmEditPic
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No

            End If
            .ShowDialog()
            .Dispose()
        End With

    End Sub
    Private Sub frmEditHistoryShow()
        tmrMessageStop()
        With frmEditHistory
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No

            End If
            .ShowDialog()
            .Dispose()
        End With

    End Sub
    Private Sub frmEditVideoShow()
        tmrMessageStop()
        With frmEditVideo
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No

            End If
            .ShowDialog()
        End With

    End Sub
    Private Sub frmSettingsShow()
        tmrMessageStop()
        With frmSettings
            If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            Else
                .RightToLeft = Windows.Forms.RightToLeft.No

            End If
            .ShowDialog()
        End With

    End Sub
    ''' <summary>
    ''' Seq and Map layouts ignore hover. The hand cursor is set on every Enter while pictures
    ''' exist, but InPic stops the tooltip being set again until LblParentNameLeave clears it. The
    ''' tooltip has text only when FormFocus is "Show" and is cleared otherwise.
    ''' </summary>
    Private Sub LblParentNameEnter()
        If SetSize = "Seq" Or SetSize = "Map" Then
            Exit Sub
        End If


        If p_StrFamilyPicturesMax > 0 Then
            Me.Cursor = Cursors.Hand
        End If

        If InPic = True Then
            Exit Sub
        End If
        InPic = True


        If p_StrFamilyPicturesMax > 0 Then
            If FormFocus = "Show" Then
                If aLang = "Heb" Then
                    SetToolTip(lblParentName, "לחץ כאן כדי להציג את " & vbCrLf & p_StrFamilyPicturesMax & " התמונות של המשפחה")
                End If
                If aLang = "Eng" Then
                    SetToolTip(lblParentName, "Press here to See all " & vbCrLf & p_StrFamilyPicturesMax & " Pictures of the Family")
                End If
            Else
                SetToolTip(lblParentName, "")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Resets what the Enter handler set, so the next hover builds the tooltip again. It clears
    ''' through ToolTip1 directly rather than through SetToolTip.
    ''' </summary>
    Private Sub LblParentNameLeave()
        iCntl = 0
        InPic = False
        Me.Cursor = Cursors.Arrow
        ToolTip1.SetToolTip(lblParentName, "")


    End Sub

    ''' <summary>
    ''' Same as the name click but opens the couple's pictures in "ShowZogPic" mode; this path has
    ''' no pending-save checks.
    ''' </summary>
    Private Sub LblParentDateClick()
        If SetSize = "Seq" Or SetSize = "Map" Then
            Exit Sub
        End If

        If Status = "Edit" Then
            Show20PicError()
            Exit Sub
        End If

        If p_StrZogPicturesMax > 0 Then
            FormFocus20PicsShow = "ShowZogPic"
            famUserStr20Pics = StrFamilyName
            frm20PicsShow()
        End If

    End Sub
    ''' <summary>
    ''' Uses the same InPic flag as the name label, and puts the couple tooltip on both
    ''' lblParentDate and LblDateHeb.
    ''' </summary>
    Private Sub LblParentDateEnter()
        If SetSize = "Seq" Or SetSize = "Map" Then
            Exit Sub
        End If

        If p_StrZogPicturesMax > 0 Then
            Me.Cursor = Cursors.Hand
        End If
        If InPic = True Then
            Exit Sub
        End If
        InPic = True

        If p_StrZogPicturesMax > 0 Then
            If FormFocus = "Show" Then
                If aLang = "Heb" Then
                    SetToolTip(lblParentDate, "לחץ כאן כדי להציג את " & vbCrLf & p_StrZogPicturesMax & " התמונות של בני הזוג")
                    SetToolTip(LblDateHeb, "לחץ כאן כדי להציג את " & vbCrLf & p_StrZogPicturesMax & " התמונות של בני הזוג")
                End If
                If aLang = "Eng" Then
                    SetToolTip(lblParentDate, "Press here to See all " & vbCrLf & p_StrZogPicturesMax & " Pictures of the Couple")
                    SetToolTip(LblDateHeb, "Press here to See all " & vbCrLf & p_StrZogPicturesMax & " Pictures of the Couple")
                End If
            Else
                SetToolTip(lblParentDate, "")
                SetToolTip(LblDateHeb, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the tooltips on both date labels and resets InPic so the next Enter can set them
    ''' again.
    ''' </summary>
    Private Sub LblParentDateLeave()

        iCntl = 0
        InPic = False
        Me.Cursor = Cursors.Arrow
        ToolTip1.SetToolTip(lblParentDate, "")
        ToolTip1.SetToolTip(LblDateHeb, "")

    End Sub

End Class
