' Builds the parent row of a family card as a seven-column TableLayoutPanel. Columns 3 and 5 hold
' the picture panels for the two parents (slots 21 and 22). Columns 2 and 6 are button spacers,
' column 4 holds the couple controls, and columns 1 and 7 are side columns. aoParentSetup sizes
' the columns in pixels from the form width, gives each parent a picture, an info button, three
' edit buttons and a date label, and when SetSize is "Full" also fills the centre and side
' columns. aoParentSetupSeq builds a lighter copy into TlpP(tlpFamNum) with percent columns,
' holding only a picture and a label per parent. Both set form fields such as iCntl, PicSizeStr,
' findIfPicExistStr and iUser just before calling the helpers that go with them, and
' m_StrParentOneSet can leave one parent out.
Imports AxWMPLib

Imports System
Imports System.Object
Imports ExcelApp = Microsoft.Office.Interop.Excel
Imports System.Resources

Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the fixed-pixel parent row, adds it to PnlSet at vertical position lhTop, and fills
    ''' the shared slot 21 and 22 arrays with new controls.
    ''' </summary>
    Private Sub aoParentSetup() 'NEW
        Dim LblW As Integer
        Dim PnlOBtnW As Integer
        Dim PnlOPicW As Integer
        Dim PnlSide As Integer
        Dim PnlScrW As Integer
        Dim i As Integer
        Dim TmpMidH As Integer
        Dim TmpSumColW As Integer
        Dim TmpColW As Integer
        Dim iP As Integer

        Dim TlpParent As New TableLayoutPanel
        PnlScrW = Me.ClientSize.Width 'temporary
        ' ttt is raised here and again at the end, so one call moves it by two, and the table name
        ' uses the value after the first step.
        ttt = ttt + 1
        TlpParent.Name = "TlpOne" & ttt
        AddHandler TlpParent.MouseClick, AddressOf Me.HandleDynamictlpMouseClick
        TlpParent.ColumnCount = 7 'temporary number

        ' TmpMidH, three fifths of the row height, is the width of each parent picture column.
        TmpMidH = (HParent * 3) / 5
        ' The centre column starts at one eighth of the width, and PnlSide splits what is left
        ' after the two picture columns. Example: width 1600 and HParent 250 give TmpMidH 150,
        ' centre 200 and PnlSide (1600-200-300)/2 = 550.
        TmpSumColW = (PnlScrW) / 8
        ' to find the Pic Side 
        PnlSide = (((PnlScrW - (TmpSumColW)) - (2 * TmpMidH)) / 2)
        ' On screens wider than 1.4 to 1, the side column is fixed at 1.3 × HParent and the rest
        ' of the old side width goes to the button column. In the example, PnlOBtnW = 550-325 =
        ' 225 and PnlSide = 325. On narrower screens the button columns get no width.
        If (WReso / HReso) > (1400 / 1000) Then
            PnlOBtnW = PnlSide - (HParent * 1.3)
            If PnlOBtnW < 0 Then
                PnlOBtnW = 0
            End If
            PnlSide = (HParent * 1.3)
        Else
            PnlOBtnW = 0
        End If
        ' The centre column takes whatever difference remains, so the seven columns always add up
        ' to PnlScrW. In the wide example, 1600-(200+(150+325+225)×2) = 0, so the centre stays 200
        ' and 325+225+150+200+150+225+325 = 1600. When PnlOBtnW was clamped to 0, this difference
        ' is negative and shrinks the centre.
        TmpSumColW += ((PnlScrW) - (TmpSumColW + ((TmpMidH + PnlSide + PnlOBtnW) * 2)))

        ' The final side and button widths are stored in form fields for use outside this method.
        lwSideer = PnlSide
        lwExtraer = PnlOBtnW

        ' Maps the column number to its width symmetrically: 1/7 side, 2/6 buttons, 3/5 pictures,
        ' 4 centre.
        For i = 1 To 7
            If i = 1 Or i = 7 Then
                TmpColW = PnlSide
            End If
            If i = 2 Or i = 6 Then
                TmpColW = PnlOBtnW
            End If
            If i = 3 Or i = 5 Then
                TmpColW = TmpMidH
            End If
            If i = 4 Then
                TmpColW = TmpSumColW
            End If

            PnlOPicW += TmpColW
            ' A negative width, possible for the centre after the narrow-screen clamp, is raised
            ' to 0 before the style is created.
            If TmpColW < 0 Then
                TmpColW = 0
            End If
            TlpParent.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, TmpColW))
        Next

        With TlpParent
            ' The table is HParent tall and three pixels narrower than the client area.
            .Size = New Size(ClientSize.Width - 3, HParent)
            .Location = New Point(0, lhTop)
        End With


        ' Row 0 (93%) holds the pictures and row 1 (7%) holds the date labels under them.
        TlpParent.RowStyles.Add(New RowStyle(SizeType.Percent, 93))
        TlpParent.RowStyles.Add(New RowStyle(SizeType.Percent, 7))
        TlpParent.RowCount = 2

        For i = 1 To 7
            ' Only the picture columns get parent controls: column 3 uses slot 21 and column 5
            ' uses slot 22.
            If i = 3 Or i = 5 Then

                If i = 3 Then iP = 21
                If i = 5 Then iP = 22


                ' When one parent is chosen, the other parent's column is skipped. GoTo raus jumps
                ' straight to Next, so that iteration also skips the PnlSet.Controls.Add at the
                ' end of the loop body.
                If i = 5 And m_StrParentOneSet = "Father" Then GoTo raus
                If i = 3 And m_StrParentOneSet = "Mother" Then GoTo raus


                ' New controls replace whatever the arrays held for this slot, so earlier controls
                ' at these indexes are no longer referenced through the arrays.
                arrPnlPic(iP) = New Panel
                arrPic(iP) = New PictureBox
                arrLbl(iP) = New Label

                arrBtnAddFam(iP) = New Button
                arrBtnAddPic(iP) = New Button
                arrBtnAddInf(iP) = New Button
                arrBtnInf(iP) = New Button


                With arrPnlPic(iP)
                    .Dock = DockStyle.Fill
                    ' TableLayoutPanel cells are zero-based, so loop column i goes into cell i -
                    ' 1.
                    TlpParent.Controls.Add(arrPnlPic(iP), i - 1, 0)
                End With

                PpH = arrPnlPic(iP).Height
                PpW = arrPnlPic(iP).Width

                ' iCntl and PicSizeStr must be set before setLPic is called.
                iCntl = iP
                With arrPic(iP)
                    PicSizeStr = m_StrUsersPicDefsize(iP)
                    arrPicSize(iP) = m_StrUsersPicDefsize(iP)
                    setLPic()
                    .SizeMode = PictureBoxSizeMode.StretchImage
                    .BorderStyle = BorderStyle.FixedSingle
                    ' The image path is whatever findIfPicExistStr holds after findIfPicExist
                    ' returns, so any change that helper makes to the field decides which file is
                    ' loaded and recorded in arrPicName.
                    findIfPicExistStr = FBPicFolderLocation & "\" & m_StrUsersPicDefName(iP)
                    findIfPicExist()
                    .ImageLocation = findIfPicExistStr
                    arrPicName(iP) = findIfPicExistStr
                    .AllowDrop = True


                    pic = arrPic(iP)

                    .Name = "Pic" & iP
                    ' Tag carries the slot number (21 or 22) so the shared handlers can tell which
                    ' parent raised an event.
                    .Tag = iP

                    arrPnlPic(iP).Controls.Add(arrPic(iP))



                    ' The info and edit buttons are children of the picture box itself, so they
                    ' are drawn on top of the image.
                    With arrBtnInf(iP)
                        .Name = "BtnShowInf" & iP
                        .Size = New Size(BtnInfLsC, BtnInfLsC)
                        .Location = New Point(BtnInfLxC, BtnInfLyC)
                        findIfIconExistStr = FBIconPath & "\FB_Info.png"
                        findIfIconExist()
                        ' The icon is loaded only when findIfIconExist reports the file exists;
                        ' otherwise the button has no image.
                        If findIfIconExistBoolean = True Then
                            .BackgroundImage = System.Drawing.Image.FromFile(findIfIconExistStr)
                            .BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
                        End If
                        ' Status "Show" shows the info button, and "Edit" hides it and shows the
                        ' three edit buttons instead; any other value leaves default visibility.
                        If Status = "Show" Then .Visible = True
                        If Status = "Edit" Then .Visible = False
                        arrPic(iP).Controls.Add(arrBtnInf(iP))
                    End With

                    With arrBtnAddFam(iP)
                        ' Cards with more than ten family entries use a 7pt font instead of 8pt.
                        If cFamNum > 10 Then
                            .Font = New Font("Tahoma", 7, FontStyle.Regular)
                        Else
                            .Font = New Font("Tahoma", 8, FontStyle.Regular)
                        End If


                        ' A zero family id means this parent is not linked yet, so the button
                        ' offers to add a family; otherwise it offers to remove the link. Only
                        ' "Heb" and "Eng" set any text.
                        If m_StrUsersLoadFamId(iP) = 0 Then
                            If aLang = "Heb" Then
                                .Text = "הוסף משפחה"

                            End If
                            If aLang = "Eng" Then
                                .Text = "Add Family"

                            End If
                        Else
                            If aLang = "Heb" Then
                                .Text = "הסר קישור"

                            End If
                            If aLang = "Eng" Then
                                .Text = "Remove Link"

                            End If
                        End If

                        .Name = "BtnAddFam" & iP
                        .Size = New Size(BtnsLwC, BtnsLhC)
                        ' The three edit buttons are stacked at BtnsLtC × 4.8, 5.9 and 7; CInt
                        ' rounds the fractional positions.
                        .Location = New Point(BtnsLlC, CInt(BtnsLtC * 4.8))
                        If Status = "Show" Then .Visible = False
                        If Status = "Edit" Then .Visible = True
                        arrPic(iP).Controls.Add(arrBtnAddFam(iP))
                    End With


                    With arrBtnAddPic(iP)
                        If cFamNum > 10 Then
                            .Font = New Font("Tahoma", 7, FontStyle.Regular)
                        Else
                            .Font = New Font("Tahoma", 8, FontStyle.Regular)
                        End If
                        If aLang = "Heb" Then
                            .Text = "עריכת תמונות"

                        End If
                        If aLang = "Eng" Then
                            .Text = "Edit Pictures"

                        End If
                        .Name = "BtnAddPic" & iP
                        .Size = New Size(BtnsLwC, BtnsLhC)
                        .Location = New Point(BtnsLlC, CInt(BtnsLtC * 5.9))
                        If Status = "Show" Then .Visible = False
                        If Status = "Edit" Then .Visible = True
                        arrPic(iP).Controls.Add(arrBtnAddPic(iP))
                    End With


                    With arrBtnAddInf(iP)
                        If cFamNum > 10 Then
                            .Font = New Font("Tahoma", 7, FontStyle.Regular)
                        Else
                            .Font = New Font("Tahoma", 8, FontStyle.Regular)
                        End If
                        If aLang = "Heb" Then
                            .Text = "עריכת פרטים"

                        End If
                        If aLang = "Eng" Then
                            .Text = "Edit Details"

                        End If
                        .Name = "BtnAddInf" & iP
                        .Size = New Size(BtnsLwC, BtnsLhC)
                        .Location = New Point(BtnsLlC, BtnsLtC * 7)
                        If Status = "Show" Then .Visible = False
                        If Status = "Edit" Then .Visible = True
                        arrPic(iP).Controls.Add(arrBtnAddInf(iP))
                    End With


                    With arrLbl(iP)
                        .Dock = DockStyle.Fill
                        ' iUser must name this slot before DateFormatIndexSet runs, and the label
                        ' then shows m_StrUsersDateFormat as that call leaves it.
                        iUser = iP
                        DateFormatIndexSet()
                        .Text = m_StrUsersDateFormat


                        .Name = "Lbl" & iP
                        .TextAlign = ContentAlignment.TopCenter

                        TlpParent.Controls.Add(arrLbl(iP), i - 1, 1)
                    End With

                    ' Handlers are attached to newly created controls, so each picture box and
                    ' button gets exactly one set from this call.
                    AddHandler arrPic(iP).MouseMove, AddressOf newPictureBox_Mouseup
                    AddHandler arrPic(iP).DragEnter, AddressOf newPictureBox_DragDrop
                    AddHandler arrPic(iP).MouseMove, AddressOf newPictureBox_MouseMove
                    AddHandler arrPic(iP).MouseClick, AddressOf newPictureBox_MouseClick
                    AddHandler arrPic(iP).MouseLeave, AddressOf newPictureBox_MouseLeave

                    AddHandler arrBtnInf(iP).Click, AddressOf Me.HandleDynamicButtonInfClick
                    AddHandler arrBtnInf(iP).MouseMove, AddressOf Me.HandleDynamicButtonInfMouseMove
                    AddHandler arrBtnAddFam(iP).Click, AddressOf Me.HandleDynamicButtonAddFamClick
                    AddHandler arrBtnAddPic(iP).Click, AddressOf Me.HandleDynamicButtonAddPicClick
                    AddHandler arrBtnAddInf(iP).Click, AddressOf Me.HandleDynamicButtonAddInfClick
                    AddHandler arrBtnAddFam(iP).MouseMove, AddressOf Me.HandleDynamicButtonAddFamMouseMove
                    AddHandler arrBtnAddPic(iP).MouseMove, AddressOf Me.HandleDynamicButtonAddPicMouseMove
                    AddHandler arrBtnAddInf(iP).MouseMove, AddressOf Me.HandleDynamicButtonAddInfMouseMove

                    AddHandler arrBtnInf(iP).MouseLeave, AddressOf Me.HandleDynamicButtonMouseLeave
                    AddHandler arrBtnAddFam(iP).MouseLeave, AddressOf Me.HandleDynamicButtonMouseLeave
                    AddHandler arrBtnAddPic(iP).MouseLeave, AddressOf Me.HandleDynamicButtonMouseLeave
                    AddHandler arrBtnAddInf(iP).MouseLeave, AddressOf Me.HandleDynamicButtonMouseLeave

                End With


            End If

            ' Only the "Full" layout fills the centre and side columns; each block runs on its own
            ' loop pass (4, 7 or 1).
            If SetSize = "Full" Then
                If i = 4 Then
                    ' LblDateHeb, BtnZogAddPic and TlpParentMid are form fields, recreated on each
                    ' call and then wired below.
                    LblDateHeb = New Label
                    BtnZogAddPic = New Button
                    TlpParentMid = New TableLayoutPanel
                    With TlpParentMid
                        .RowCount = 2
                        .ColumnCount = 1 'temporary number
                        .Dock = DockStyle.Fill
                        .RowStyles.Add(New RowStyle(SizeType.Percent, 20))
                        .RowStyles.Add(New RowStyle(SizeType.Percent, 80))
                        ' Cell index 3 is the fourth, centre column sized by TmpSumColW; its inner
                        ' table splits it 20/80 between the date label and the couple button.
                        TlpParent.Controls.Add(TlpParentMid, 3, 0)
                    End With

                    With LblDateHeb
                        ' The wedding date is shown only when it is neither empty nor "0".
                        If (m_StrWedDateHeb <> "") And (m_StrWedDateHeb <> "0") Then .Text = m_StrWedDateHeb

                        .Font = New Font("Tahoma", 7, FontStyle.Bold)

                        ' The three Anchor lines combine Left, Right and Top with Or.
                        .Anchor = AnchorStyles.Left
                        .Anchor = .Anchor Or AnchorStyles.Right
                        .Anchor = .Anchor Or AnchorStyles.Top
                        .AllowDrop = True

                        .TextAlign = ContentAlignment.TopCenter
                        TlpParentMid.Controls.Add(LblDateHeb, 0, 0)
                        ' ShowHebDates is compared as the text "True".
                        If ShowHebDates = "True" Then
                            LblDateHeb.Visible = True
                        Else
                            LblDateHeb.Visible = False
                        End If
                    End With

                    With BtnZogAddPic
                        .Font = New Font("Tahoma", 9, FontStyle.Bold)
                        .TextAlign = ContentAlignment.MiddleCenter

                        If aLang = "Heb" Then
                            .Text = "עריכת תמונות של בני הזוג"

                        End If
                        If aLang = "Eng" Then
                            .Text = "Edit Pictures of the Couple"

                        End If

                        TlpParentMid.Controls.Add(BtnZogAddPic, 0, 1)

                    End With
                    'ADD HANDELS TO ZOZ
                    AddHandler Me.LblDateHeb.MouseClick, AddressOf Me.LblParentDateClick
                    AddHandler Me.LblDateHeb.MouseEnter, AddressOf Me.LblParentDateEnter
                    AddHandler Me.LblDateHeb.MouseLeave, AddressOf Me.LblParentDateLeave
                    AddHandler Me.LblDateHeb.MouseMove, AddressOf Me.LblParentDate_MouseUp
                    AddHandler Me.LblDateHeb.DragEnter, AddressOf Me.LblParentDate_DragDrop

                    AddHandler BtnZogAddPic.MouseMove, AddressOf Me.BtnZogAddPic_MouseMove
                    AddHandler BtnZogAddPic.MouseClick, AddressOf Me.BtnZogAddPic_MouseClick

                End If

                If i = 7 Then

                    With PnlPicFam
                        .Dock = DockStyle.Fill

                        Dim PnlFamH As Integer
                        PnlFamH = .Height
                        ' If the panel is wider than 1.2 × its height, it stops filling and is
                        ' narrowed to that ratio.
                        If .Width > (PnlFamH * 1.2) Then
                            .Dock = DockStyle.None
                            .Anchor = AnchorStyles.Bottom
                            .Anchor = AnchorStyles.Top
                            .Anchor = AnchorStyles.Right
                            .Width = PnlFamH * 1.2
                            .Height = PnlFamH
                        End If

                    End With
                    ' On pass 7 the shared PnlPicFam goes into cell 0, and on pass 1 PnlHisAndVid
                    ' goes into cell 6, so the two side columns are filled in mirror order.
                    TlpParent.Controls.Add(PnlPicFam, 0, 0)
                    PnlPicFam.Dock = DockStyle.Fill
                    TlpPicFam.Dock = DockStyle.Fill
                    ' Only the outer panel stays visible; its picture, label, list, start button
                    ' and inner table are hidden.
                    PicPicFam.Visible = False
                    LblPicFam.Visible = False
                    LstPicFam.Visible = False
                    BtnPicStartFam.Visible = False
                    PnlPicFam.Visible = True
                    TlpPicFam.Visible = False

                    LblPicFam.Dock = DockStyle.Fill
                    LstPicFam.Dock = DockStyle.Fill
                    BtnPicStartFam.Anchor = AnchorStyles.Bottom
                    BtnPicStartFam.Anchor = AnchorStyles.Top
                    BtnPicStartFam.Anchor = AnchorStyles.Left
                    LblW = BtnPicStartFam.Height
                    ' The start button is made 1.5 times as wide as it is tall.
                    BtnPicStartFam.Width = LblW * 1.5

                    With BtnPicFam
                        .Text = "תמונות משפחה"

                        ' Half the panel's width and height, offset by a quarter each way, centres
                        ' BtnPicFam in the panel.
                        .Size = New Size(PnlPicFam.Width / 2, PnlPicFam.Height / 2) 'temporary number
                        .Location = New Point(PnlPicFam.Width / 4, PnlPicFam.Height / 4) 'temporary number
                    End With
                End If

                If i = 1 Then
                    PnlHisAndVid.Dock = DockStyle.Fill
                    TlpHisAndVidCmd.Dock = DockStyle.Fill
                    TlpParent.Controls.Add(PnlHisAndVid, 6, 0)

                End If

            End If

            ' This runs on every loop pass that is not skipped, adding the same table to PnlSet.
            PnlSet.Controls.Add(TlpParent)

raus:
        Next
        ttt = ttt + 1

    End Sub

    ''' <summary>
    ''' Builds the lighter parent row into TlpP(tlpFamNum) with proportional columns, then places it
    ''' in cell (1,1) of tlpSet(tlpFamNum).
    ''' </summary>
    Private Sub aoParentSetupSeq() 'NEW
        Dim TmpSumColW As Integer
        Dim TmpColW As Integer
        Dim PnlOPicW As Integer
        Dim PnlSide As Integer
        Dim PnlScrW As Integer
        Dim i As Integer
        Dim TmpMidH As Integer
        Dim PnlOBtnW As Integer
        Dim iP As Integer

        ' Widths are computed against PnlSetW instead of the form width, using the same formulas
        ' as aoParentSetup.
        PnlScrW = PnlSetW 'temporary
        ttt = ttt + 1

        TlpP(tlpFamNum) = New TableLayoutPanel
        TlpP(tlpFamNum).Name = "TlpP" & tlpFamNum
        TlpP(tlpFamNum).ColumnCount = 7 'temporary number

        TmpMidH = (HParent * 3) / 5
        TmpSumColW = (PnlScrW) / 8
        ' to find the Pic Side 
        PnlSide = (((PnlScrW - (TmpSumColW)) - (2 * TmpMidH)) / 2)
        ' The table fills its host cell instead of taking a fixed size and position.
        TlpP(tlpFamNum).Dock = DockStyle.Fill

        If (WReso / HReso) > (1400 / 1000) Then
            PnlOBtnW = PnlSide - (HParent * 1.3)
            If PnlOBtnW < 0 Then
                PnlOBtnW = 0
            End If
            PnlSide = (HParent * 1.3)
        Else
            PnlOBtnW = 0
        End If
        TmpSumColW += ((PnlScrW) - (TmpSumColW + ((TmpMidH + PnlSide + PnlOBtnW) * 2)))
        lwSideer = PnlSide
        lwExtraer = PnlOBtnW

        For i = 1 To 7
            If i = 1 Or i = 7 Then
                TmpColW = PnlSide
            End If
            If i = 2 Or i = 6 Then
                TmpColW = PnlOBtnW
            End If
            If i = 3 Or i = 5 Then
                TmpColW = TmpMidH
            End If
            If i = 4 Then
                TmpColW = TmpSumColW
            End If

            PnlOPicW += TmpColW
            If TmpColW < 0 Then
                TmpColW = 0
            End If
            ' Each pixel width is divided by PnlSetW, giving fractions such as 325/1600 ≈ 0.203.
            ' Percent columns share space in proportion to their values, so the ratios match the
            ' pixel layout at any host size.
            TlpP(tlpFamNum).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, TmpColW / PnlSetW)) 'DYNAMIC
        Next

        TlpP(tlpFamNum).RowStyles.Add(New RowStyle(SizeType.Percent, 93))
        TlpP(tlpFamNum).RowStyles.Add(New RowStyle(SizeType.Percent, 7))
        TlpP(tlpFamNum).RowCount = 2

        For i = 1 To 7
            If i = 3 Or i = 5 Then
                If i = 3 Then iP = 21
                If i = 5 Then iP = 22

                If i = 5 And m_StrParentOneSet = "Father" Then GoTo raus
                If i = 3 And m_StrParentOneSet = "Mother" Then GoTo raus

                arrPnlPic(iP) = New Panel
                arrPic(iP) = New PictureBox
                ' Labels are kept per family table in arrLblX(slot, tlpFamNum), while the panel
                ' and picture arrays are indexed only by slot and are overwritten by each call.
                arrLblX(iP, tlpFamNum) = New Label

                With arrPnlPic(iP)
                    .Dock = DockStyle.Fill
                    TlpP(tlpFamNum).Controls.Add(arrPnlPic(iP), i - 1, 0)
                End With

                iCntl = iP
                With arrPic(iP)
                    ' The picture fills its panel directly, without setLPic sizing and without any
                    ' buttons.
                    .Dock = DockStyle.Fill
                    .SizeMode = PictureBoxSizeMode.StretchImage
                    .BorderStyle = BorderStyle.FixedSingle
                    ' The file name comes from the per-table map m_StrUsersPicDefNameMap rather
                    ' than the single-card list.
                    findIfPicExistStr = FBPicFolderLocation & "\" & m_StrUsersPicDefNameMap(iP, tlpFamNum)
                    findIfPicExist()
                    .ImageLocation = findIfPicExistStr
                    arrPicName(iP) = findIfPicExistStr 'DYNAMIC
                    pic = arrPic(iP)
                    .Name = "Pic" & iP
                    .Tag = iP
                    arrPnlPic(iP).Controls.Add(arrPic(iP))
                End With


                With arrLblX(iP, tlpFamNum) 'DYNAMIC

                    .Dock = DockStyle.Fill
                    iUser = iP
                    DateFormatIndexSet()
                    .Text = m_StrUsersDateFormat


                    ' Label names include tlpFamNum so labels from different family tables stay
                    ' distinct.
                    .Name = "Lbl" & iP & "," & tlpFamNum
                    .TextAlign = ContentAlignment.TopCenter

                    TlpP(tlpFamNum).Controls.Add(arrLblX(iP, tlpFamNum), i - 1, 1) 'DYNAMIC
                End With

            End If
            ' This runs on each loop pass that is not skipped, placing the table into column 1,
            ' row 1 of its host.
            tlpSet(tlpFamNum).Controls.Add(TlpP(tlpFamNum), 1, 1)
raus:
        Next
        ' As in aoParentSetup, ttt moves by two per call.
        ttt = ttt + 1

    End Sub

End Class
