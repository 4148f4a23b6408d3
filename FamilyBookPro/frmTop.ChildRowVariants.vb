Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports FamilyBookPro.varaiables

Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    Private Sub aoChildSetupGrosa()
        'Object Oriented source code for a child column tables of total Garosa of the child column.

        Dim iFam As Integer

        '       Garosa
        Dim k As Integer        'index for Generation dimension on the array of Garosa records      

        Dim PnlGrosaW As Integer

        Dim PicShellW As Integer
        Dim LblShellH As Integer
        Dim PicLeft As Integer
        Dim PnlGrosaLeft As Integer

        Dim iKeyG As Integer
        Dim LblTxtRatio As String
        Dim tlpGrosa As TableLayoutPanel
        Dim j As Integer

        k = 2

        ''Automatic set of Rows number by Child and generation garosa (Generation 1 upper level on shert hierarchi below a single Child)
        ''        There is a Single column set Garosa values by the max number of Childern parents garosa in any realtion 
        ''the number of columns is the total Rows plus Labels plus Button Parents and Children (Space between rows an individual record is used as a column
        ''                   that cover both parents and children of that record

        Dim TotalGrosa As Integer = g_StrUserGMax(k)

        ' setLPicGaros reads Ug as its generation index, so Ug must be set before the loop below
        ' calls it.
        Ug = 2
        tlpGrosa = New TableLayoutPanel

        ''Width to Hegth Proportion
        LblTxtRatio = CStr(WReso / 1024)

        'Width and Hight of the Picture and the label are the same.
        PicShellW = CInt(HChild * 1 / 2)
        ' Keeps one row of pictures within the screen width. For example, HChild 200 gives 100 per
        ' picture; 12 entries would need 1200, which is more than WReso 1024, so each becomes
        ' CInt(1024 / 12) = 85.
        If (PicShellW * TotalGrosa) > WReso Then
            PicShellW = CInt(WReso / TotalGrosa)
        End If

        'Height of button and Label together.
        LblShellH = CInt(PicShellW * 2)

        ''Width of all Garosa tables.
        ' The children's row is sized as in aoChildSetup, from the children count.
        PnlGrosaW = CInt((PnlSetW - (ChildColumnWidth() * cFamNumSetEndC)) / 2)
        If PnlGrosaW < 0 Then PnlGrosaW = 0

        ' Centers the strip inside PnlGrosaW. For example, PnlSetW 1000, PicShellW 100 and
        ' cFamNumSetEndC 4 give PnlGrosaW 300; with 2 entries, PicLeft is (300 - 200) / 2 = 50.
        PicLeft = CInt((PnlGrosaW - (PicShellW * TotalGrosa)) / 2)

        PnlGrosaLeft = PicLeft
        ' When the strip does not fit, pictures share PnlGrosaW equally and the height ratio rises
        ' from 2 to 2.4. The caller runs this only when the count is above 0, so the division has
        ' a nonzero divisor.
        If PicLeft <= 0 Then

            PicShellW = CInt(PnlGrosaW / TotalGrosa)
            LblShellH = CInt(PicShellW * 2.4)

            PnlGrosaLeft = 0

        End If

        With tlpGrosa
            .Size = New Size(PicShellW * TotalGrosa, LblShellH)
            .Location = New Point(PnlGrosaLeft, HTop + HParent)

            ''Anchor the TableLayoutPanel........
            .Anchor = AnchorStyles.None

            'Table Layout name used for all controls on the table
            .Name = "TlpGrosa"

            AddHandler tlpGrosa.MouseClick, AddressOf HandleDynamictlpMouseClick

            .ColumnCount = CInt(TotalGrosa)

            'add a column style width
            For iFam = 1 To TotalGrosa
                .ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, PicShellW))
            Next

            'Rows height
            If cFamNum + TotalGrosa <= 7 Then
                ' The three size bands (up to 7, 8 to 10, 11 and up) match the font bands below.
                ' Each set of row percents adds up to 100.
                .RowStyles.Add(New RowStyle(SizeType.Percent, 80))
                .RowStyles.Add(New RowStyle(SizeType.Percent, 5))
                .RowStyles.Add(New RowStyle(SizeType.Percent, 15))
            End If

            If cFamNum + TotalGrosa > 7 And cFamNum + TotalGrosa < 11 Then
                .RowStyles.Add(New RowStyle(SizeType.Percent, 77))
                .RowStyles.Add(New RowStyle(SizeType.Percent, 5))
                .RowStyles.Add(New RowStyle(SizeType.Percent, 18))
            End If

            If cFamNum + TotalGrosa >= 11 Then
                .RowStyles.Add(New RowStyle(SizeType.Percent, 75))
                .RowStyles.Add(New RowStyle(SizeType.Percent, 5))
                .RowStyles.Add(New RowStyle(SizeType.Percent, 20))
            End If

            ' Three rows: picture, date label and button panel. The label and button cells are
            ' placed at RowCount - 2 and RowCount - 1, so changing the count moves them.
            .RowCount = 3

            'Add the buttons with a loop
            For j = 1 To TotalGrosa
                iKeyG = iFam + cFamNumSetEndC

                'ParentID as well as ChildID are over written to display the Child and Parnetrs in reverse order in the last child of a set
                If cFamNumSet = "Child2" Then
                    ' For "Child2" the array slot is offset by TotalGrosa - 1 while the table
                    ' column still comes from j. For example, TotalGrosa 3 fills slots 3, 4 and 5
                    ' in columns 0, 1 and 2. The arrays must therefore hold up to 2 * TotalGrosa -
                    ' 1.
                    iFam = j + TotalGrosa - 1
                Else
                    iFam = j
                End If


                ''Create a new componet taht in turn will be added as the next tlp 
                arrPicG(k, iFam) = New PictureBox
                arrBtnG(k, iFam) = New Button
                arrLblG(k, iFam) = New Label

                ''Layout style
                'Garosa  by tabels, the Point start from the left up corner of the parent Panel. (parent definition of the location of the tabel)
                arrPnlNextG(k, iFam) = New Panel
                arrPnlPicG(k, iFam) = New Panel
                With arrPnlPicG(k, iFam)

                    ''Anchor the PictureBoxes ...Control.PicG...... in the grosa table
                    .Dock = DockStyle.Fill

                    ''Adding child with ICld to the TLP table as specific location
                    tlpGrosa.Controls.Add(arrPnlPicG(k, iFam), j - 1, 0)

                    ' setLPicGaros sizes the picture from CpW and CpH, so they must be read from
                    ' the new panel before the call at the pic size step.
                    CpH = arrPnlPicG(k, iFam).Height
                    CpW = arrPnlPicG(k, iFam).Width

                End With

                ' iCntlG picks the slot that setLPicGaros resizes. A value of 0 makes it do
                ' nothing.
                iCntlG = iFam

                'Initialize Grasa Pic Drag and Drge

                With arrPicG(k, iFam)

                    'Pic size
                    PicSizeStr = g_StrUserGPicSize(k, iFam)
                    Me.arrPicSize(iFam) = g_StrUserGPicSize(k, iFam)
                    Call setLPicGaros()
                    .SizeMode = PictureBoxSizeMode.StretchImage

                    .BorderStyle = BorderStyle.FixedSingle

                    ''UsersPic
                    ''Pic location and Load
                    ''Find if Picture File Exist
                    findIfPicExistStr = FBPicFolderLocation & "\" & g_StrUserGPicName(k, iFam)

                    findIfPicExist()

                    'Load the picture to the Picture gallery of the Active User page
                    .ImageLocation = findIfPicExistStr

                    'Picture Name and Tag (marked the user ID on the tag)
                    pic = arrPicG(k, iFam)

                    .Name = "PicG2" & iFam

                    'Adding Picture to panel
                    arrPnlPicG(k, iFam).Controls.Add(arrPicG(k, iFam))
                End With

                'Label of Grosa Users
                With arrLblG(k, iFam)
                    .Dock = DockStyle.Fill

                    'Label and Button
                    'Label\Button location and Font size
                    If cFamNum + TotalGrosa <= 7 Then
                        .Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)
                    End If
                    If cFamNum + TotalGrosa > 7 And cFamNum + TotalGrosa < 11 Then
                        .Font = New System.Drawing.Font("Tahoma", 6, FontStyle.Regular)
                    End If
                    If cFamNum + TotalGrosa >= 11 Then
                        .Font = New System.Drawing.Font("Tahoma", 6, FontStyle.Regular)
                    End If

                    .Text = g_StrUserGDate(k, iFam)

                    'ParentName and Parent Date ....Method
                    .TextAlign = ContentAlignment.TopCenter

                    ''Adding child with ICld to the TLP table as specific location
                    tlpGrosa.Controls.Add(arrLblG(k, iFam), j - 1, tlpGrosa.RowCount - 2)
                End With

                'Panel of Grosa Users
                With arrPnlNextG(k, iFam)
                    .Dock = DockStyle.Fill

                    ''Adding child with ICld to the TLP table as specific location
                    tlpGrosa.Controls.Add(arrPnlNextG(k, iFam), j - 1, tlpGrosa.RowCount - 1)

                End With
                'Button of Grosa Users
                With arrBtnG(k, iFam)
                    .Dock = DockStyle.Fill

                    'Label and Button
                    'Label\Button location and Font size
                    If cFamNum + TotalGrosa <= 7 Then
                        .Font = New System.Drawing.Font("Tahoma", 11, FontStyle.Bold)
                    End If
                    If cFamNum + TotalGrosa > 7 And cFamNum + TotalGrosa < 11 Then
                        .Font = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)
                    End If
                    If cFamNum + TotalGrosa >= 11 Then
                        .Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
                    End If

                    .Text = g_StrUserGName(k, iFam)
                    .Name = "BtnG1" & j

                    ''Adding the button to the panel of the Grosa user
                    arrPnlNextG(k, iFam).Controls.Add(arrBtnG(k, iFam))
                End With

                Me.PnlSet.Controls.Add(tlpGrosa)

            Next j
        End With
  
    End Sub

    Private Sub aoChildSetupSeq()
        'Object Oriented source code for a child column families list sorted Sequenced from Dad to Mom 
        '                                                                              Or from Mom to Dad

        Dim iFam As Integer        'index for FamNum dimension on the array of family records[UID

        Dim ir As Integer
        Dim PnlW As Integer
        Dim PicShellW As Integer
        Dim PicLeft As Integer

        PicShellW = CInt(HChild * 1 / 2)
        If (PicShellW * cFamNumSetEndC) > PnlSetW Then
            PicShellW = CInt(PnlSetW / cFamNumSetEndC)
        End If

        'shell width of the Layout picture area and the Pictures named pnl
        PnlW = (PicShellW * 2)

        'Layout the child and parent tables.
        TlpC(tlpFamNum) = New TableLayoutPanel
        TlpC(tlpFamNum).Name = "TlpC" & tlpFamNum

        With TlpC(tlpFamNum)
            ''The table layout has a column in Start and End for the spaces on each side
            .ColumnCount = cFamNumSetEndC + 2

            'add a column style width
            PicLeft = CInt((PnlSetW - (PicShellW * cFamNumSetEndC)) / 2)

            ' When the pictures are wider than the panel, the side spacers collapse to zero
            ' instead of going negative.
            If PicLeft < 0 Then
                PicLeft = 0
            End If

            ' Percent styles share space in proportion to their values, so fractions work as
            ' weights. For example, PnlSetW 1000 with 4 pictures of 100 gives PicLeft 300: edge
            ' weights 0.3 and 0.1 per picture, 1.0 in all.
            .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, CSng(PicLeft / PnlSetW)))

            For iFam = cFamNumSetStartC To cFamNumSetEndC
                .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, PicShellW / PnlSetW))
            Next

            .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, CSng(PicLeft / PnlSetW)))

            'Rows height
            .RowCount = 3
            .RowStyles.Add(New RowStyle(SizeType.Percent, 85))
            .RowStyles.Add(New RowStyle(SizeType.Percent, 5))
            .RowStyles.Add(New RowStyle(SizeType.Percent, 15))

            .Dock = DockStyle.Fill
            'Add the buttons with a loop
            For ir = cFamNumSetStartC To cFamNumSetEndC

                'ParentID as well as ChildID are over written to display the Child and Parnetrs in reverse order in the last child of a set
                If cFamNumSet = "Child2" Then
                    iFam = ir + cFamNumSetEndC - 1
                Else
                    iFam = ir
                End If


                arrPic(iFam) = New PictureBox


                'Layout and Name of the Panel that is to be added to the Layout Table

                arrPnlPic(iFam) = New Panel
                arrPnlPic(iFam).Dock = DockStyle.Fill


                ' Member ir is placed in column ir, so column 0 stays the left spacer and
                ' cFamNumSetEndC + 1 the right one.
                TlpC(tlpFamNum).Controls.Add(arrPnlPic(iFam), ir, 0)

                arrBtnX(iFam, tlpFamNum) = New Button
                arrPnlNextX(iFam, tlpFamNum) = New Panel
                arrBtnNextX(iFam, tlpFamNum) = New Button
                arrLblX(iFam, tlpFamNum) = New Label
                iCntl = iFam

                'Initialize User Pic Drag and Drge
                With arrPic(iFam)
                    .Dock = DockStyle.Fill

                    .SizeMode = PictureBoxSizeMode.StretchImage

                    .BorderStyle = BorderStyle.FixedSingle

                    ''UsersPic
                    ''Pic location and Load
                    ''Find if Picture File Exist
                    findIfPicExistStr = FBPicFolderLocation & "\" & m_StrUsersPicDefNameMap(iFam, tlpFamNum)

                    findIfPicExist()

                    ' Both path lookups always run, but only the one for the current set is
                    ' loaded. "Child1" uses slot iFam; "Child2" uses iFam - 1.
                    If cFamNumSet = "Child1" Then
                        'Load the picture to the Picture gallery of the Active User page
                        .ImageLocation = findIfPicExistStr
                        arrPicName(iFam) = findIfPicExistStr
                    End If

                    findIfPicExistStr = FBPicFolderLocation & "\" & m_StrUsersPicDefNameMap(iFam - 1, tlpFamNum)

                    findIfPicExist()

                    If cFamNumSet = "Child2" Then
                        'Load the picture to the Picture gallery of the Active User page
                        .ImageLocation = findIfPicExistStr
                        arrPicName(iFam - 1) = findIfPicExistStr

                    End If

                    'Picture Name and Tag (marked the user ID on the tag)
                    pic = arrPic(iFam)

                    .Name = "Pic" & iFam
                    ' The tag carries the array slot iFam, not the table column ir.
                    .Tag = iFam
                    'Adding Picture to panel
                    arrPnlPic(iFam).Controls.Add(arrPic(iFam))
                End With

                'Label Layout and Name to be added to the Layout Table
                With arrLblX(iFam, tlpFamNum)
                    .Dock = DockStyle.Fill
                    .Name = "Lbl" & iFam & "," & tlpFamNum

                    'Label and Button
                    'Label\Button location and Font size
                    If cFamNum > 10 Then
                        .Font = New System.Drawing.Font("Tahoma", 7, FontStyle.Regular)
                    Else
                        .Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)
                    End If

                    If Percenter > 5 Then
                        Me.arrLblX(iFam, tlpFamNum).Visible = False
                    End If

                    ' iUser must be set before DateFormatIndexSet fills m_StrUsersDateFormat,
                    ' which is read on the next line.
                    iUser = iFam
                    DateFormatIndexSet()
                    .Text = m_StrUsersDateFormat

                    'ParentName and Parent Date ....Method
                    .TextAlign = ContentAlignment.TopCenter

                    TlpC(tlpFamNum).Controls.Add(arrLblX(iFam, tlpFamNum), ir, TlpC(tlpFamNum).RowCount - 2)
                End With

                'Panel
                With arrPnlNextX(iFam, tlpFamNum)
                    .Dock = DockStyle.Fill

                    ''Adding child and parent children Panel and Buttons to the TLP table
                    TlpC(tlpFamNum).Controls.Add(arrPnlNextX(iFam, tlpFamNum), ir, TlpC(tlpFamNum).RowCount - 1)

                End With

                'Button
                With arrBtnX(iFam, tlpFamNum)
                    .Dock = DockStyle.Fill
                    .Name = "Btn" & iFam & "," & tlpFamNum

                    'Label and Button
                    'Label\Button location and Font size
                    If cFamNum > 10 Then
                        .Font = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)
                    Else
                        .Font = New System.Drawing.Font("Tahoma", 12, FontStyle.Bold)
                    End If

                    .Text = m_StrUsersNameMap(iFam, tlpFamNum)

                    arrPnlNextX(iFam, tlpFamNum).Controls.Add(arrBtnX(iFam, tlpFamNum))

                End With

                ''Child\Parent Next button
                With arrBtnNextX(iFam, tlpFamNum)
                    ''Load Next Btn Icon from Folder

                    .Name = "arrBtnNextX" & iFam & tlpFamNum
                    ' A load id of 0 gets the end icon; any other value gets the down icon. The
                    ' back color turns dark blue only when that icon file is found.
                    If m_StrUsersLoadFamIdMap(iFam, tlpFamNum) = 0 Then


                        findIfIconExistStr = FBIconPath & "\FB_End.png"


                        findIfIconExist()

                        If findIfIconExistBoolean = True Then
                            ' Image.FromFile keeps the icon file locked while the image is in use.
                            .BackgroundImage = System.Drawing.Image.FromFile(findIfIconExistStr)
                        End If

                    Else


                        findIfIconExistStr = FBIconPath & "\FB_Down.png"


                        findIfIconExist()

                        If findIfIconExistBoolean = True Then
                            .BackgroundImage = System.Drawing.Image.FromFile(findIfIconExistStr)
                            .BackColor = Color.DarkBlue
                        End If


                    End If

                    .BackgroundImageLayout = ImageLayout.Stretch

                    ' Makes the button square using its current height.
                    .Width = .Height

                    arrBtnX(iFam, tlpFamNum).Controls.Add(arrBtnNextX(iFam, tlpFamNum))
                End With


                tlpSet(tlpFamNum).Controls.Add(TlpC(tlpFamNum), 1, 2)

                ' PnlMap
                'Button Event Handle
                AddHandler arrBtnX(iFam, tlpFamNum).Click, AddressOf HandleDynamicButtonClickMap
                AddHandler arrBtnX(iFam, tlpFamNum).MouseMove, AddressOf HandleDynamicButtonMouseMoveMap
                AddHandler arrBtnX(iFam, tlpFamNum).MouseLeave, AddressOf HandleDynamicButtonMouseLeaveMap
            Next ir
        End With

        '++++++++++++
        ttt = ttt + 1

        '' Garosa 

        'Garosa setup of Ugg == 1 ..........
        If g_StrUserGMax(1) > 0 Then
            Call aoChildSetupGaros()
        End If

        'Garosa setup of Ugg == 2 ..........
        If g_StrUserGMax(2) > 0 Then
            Call aoChildSetupGrosa()
        End If


    End Sub

    ''' <summary>
    ''' All three MouseUp handlers here are bound to the form's own MouseUp, whatever their names
    ''' say, so each form mouse-up runs every one of them.
    ''' </summary>
    Private Sub newPictureBox_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

        If BtnSaveDragPicVis = True Then
            DragPicMouseUp()
        End If

    End Sub

    Private Sub LblParentName_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

        If SetSize = "Seq" Or SetSize = "Map" Then
            Exit Sub
        End If

        If BtnSaveDragPicVis = True Then
            DragPicMouseUp()
        End If

    End Sub

    Private Sub LblParentDate_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

        If SetSize = "Seq" Or SetSize = "Map" Then
            Exit Sub
        End If

        If BtnSaveDragPicVis = True Then
            DragPicMouseUp()
        End If

    End Sub

    ''' <summary>
    ''' msgStr is set only for "Heb" or "Eng". Any other language shows the previous message.
    ''' </summary>
    Private Sub ReadOnlyAppMessage()

        If aLang = "Heb" Then
            msgStr = "התוכנה במצב קריאה בלבד"
        End If
        If aLang = "Eng" Then
            msgStr = "Application In Read Only Mode"
        End If
        messageOnTop()

    End Sub
    Private Sub DragPicMouseUp()

        ' The read-only check comes before every other check, so nothing is counted or shown when
        ' the database cannot be written.
        If DBWrite = False Then
            ReadOnlyAppMessage()
            Exit Sub
        End If

        If iCntl = 0 Then
            Exit Sub
            ''If iCntl = 0 no pic drag 
        End If

        ' Valid sources are 1 to 24. Slots 1 to 22 are picture boxes, 23 is the parent name label
        ' and 24 is the parent date label. Any other value does nothing.
        If iCntl > 0 And iCntl < 25 Then
            iCntlLoader = iCntl

            If iCntl > 0 And iCntl < 23 Then
                arrPic(iCntl).Cursor = System.Windows.Forms.Cursors.Hand
            End If

            If iCntl = 23 Then
                lblParentName.Cursor = System.Windows.Forms.Cursors.Hand
            End If


            If iCntl = 24 Then
                lblParentDate.Cursor = System.Windows.Forms.Cursors.Hand
            End If

            If noPicDrag = True Then
                Exit Sub
                ''This if was the resulte of Mouse up on the last Pic that was dragable but was not draged, no DB Insert is needed
            End If


            ''Limit the PicCountDragPic to 100
            If (DragPicCount + PicStr.Length) > 100 Then

                If aLang = "Heb" Then
                    msgStr = "גררת כבר " & DragPicCount & " תמונות" & vbCrLf & "ניתן לגרור עד 100 תמונות בכל פעם"
                End If
                If aLang = "Eng" Then
                    msgStr = "You already Draged " & DragPicCount & " Pictures" & vbCrLf & "You can Darg up to 100 Pictures each time"
                End If
                messageOnTop()
                Exit Sub
            End If

            ''Pic Count
            PicCountDragPic = PicStr.Length

            StopAllFrmTopAction()

            PicCountDragPicLoaderCheck = PicCountDragPic

            If aLang = "Heb" Then
                msgStr = "בודק תמונות לשמירה" & vbCrLf & "נא המתן"
            End If
            If aLang = "Eng" Then
                msgStr = "Checking Drag Pictures" & vbCrLf & "Please Wait"
            End If
            messageOnTop()

            FormFocusLoader = "DragPic"
            frmLoaderShow()

            ' The session total grows by the batch size read after the loader returns. The 100
            ' limit above used PicStr.Length from before the loader ran.
            DragPicCount = DragPicCount + PicCountDragPic

            ' An empty batch reports an error and clears iCntl only when this user has no earlier
            ' drags. If earlier drags exist, nothing happens and iCntl stays set.
            If PicCountDragPic = 0 Then
                If DragPicUserCount(iCntlLoader) = 0 Then
                    If aLang = "Heb" Then
                        msgStr = "יש בעיה עם קבצי התמונה שגררת"
                    End If
                    If aLang = "Eng" Then
                        msgStr = "There was a problem Saving the pictures you drag"
                    End If
                    messageOnTop()
                    iCntl = 0
                    Exit Sub  ''if there is no pic to drag
                End If
            Else
                ''Pic Size
                If HsizeFound = False Then
                    PicSizeStr = "L"
                Else
                    PicSizeStr = "H"
                    ''If there is Hpic it is loaded to PicBox, if not a Lpic is loded in - Makros/Upload
                End If

                HsizeFound = False

                'user grosa buttons are hides while drag is perforemd, caz some bugs of data missinterperations, espically whn userphoto is dargen on the any pic of his grosa
                HideUsersBtn()

                DragPicUserCount(iCntlLoader) = DragPicUserCount(iCntlLoader) + PicCountDragPic

                ''Load the first dragen pic as the pic image for the user pic box postition
                If iCntlLoader < 23 Then
                    arrPic(iCntlLoader).ImageLocation = findIfPicExistStrShowInArrPic
                End If

                Application.DoEvents()
                Me.Cursor = Cursors.Default
                TplTopDragPicStatus()
                PnlMyFamilyApps.Visible = False
                PnlEvents.Visible = False
                DisableTopPanel()

                hideFamilyPnl()

                If aLang = "Heb" Then
                    msgStr = "גררת " & DragPicCount & " תמונות לשמירה" & vbCrLf & "בסיום לחץ על שמירה והמתן"
                End If

                If aLang = "Eng" Then
                    msgStr = "You Draged " & DragPicCount & " Pictures to Save" & vbCrLf & "Then Press to Save and Wait"
                End If
                messageOnTop()
                ' Clearing iCntl makes any further MouseUp in the same click leave at the zero
                ' check.
                iCntl = 0

                ' Edit mode shows all four user buttons again; other modes show only the info
                ' button.
                If Status = "Edit" Then

                    Call ShowUsersBtnEdit()

                Else

                    Call ShowUsersBtnShow()

                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' noPicDrag makes the next DragPicMouseUp stop before counting. The loop assumes
    ''' PicCountDragPic is no larger than PicStr, and Erase then sets PicStr to Nothing.
    ''' </summary>
    Private Sub ResetPicDrag()

        Dim m As Integer

        noPicDrag = True

        For m = 0 To PicCountDragPic - 1
            PicStr(m) = ""
        Next m

        'Dispose the current pic string array.
        Erase PicStr

    End Sub
    ''' <summary>
    ''' Only slots 1 to cFamNum and 21 to 22 change. Slots between cFamNum and 21 keep their
    ''' visibility.
    ''' </summary>
    Private Sub HideUsersBtn()

        Dim m As Integer
        For m = 1 To cFamNum
            arrBtnAddFam(m).Visible = False
            arrBtnAddInf(m).Visible = False
            arrBtnAddPic(m).Visible = False
            arrBtnInf(m).Visible = False
        Next m

        For m = 21 To 22
            arrBtnAddFam(m).Visible = False
            arrBtnAddInf(m).Visible = False
            arrBtnAddPic(m).Visible = False
            arrBtnInf(m).Visible = False
        Next m

        Exit Sub

    End Sub

    Private Sub ShowUsersBtnEdit()


        Dim m As Integer
        For m = 1 To cFamNum
            arrBtnAddFam(m).Visible = True
            arrBtnAddInf(m).Visible = True
            arrBtnAddPic(m).Visible = True
            arrBtnInf(m).Visible = True
        Next m

        For m = 21 To 22
            arrBtnAddFam(m).Visible = True
            arrBtnAddInf(m).Visible = True
            arrBtnAddPic(m).Visible = True
            arrBtnInf(m).Visible = True
        Next m

        Exit Sub

    End Sub

    Private Sub ShowUsersBtnShow()

        Dim m As Integer
        For m = 1 To cFamNum
            arrBtnInf(m).Visible = True
        Next m

        For m = 21 To 22
            arrBtnInf(m).Visible = True
        Next m

        Exit Sub

    End Sub

    Private Sub hideFamilyPnl()

        PnlHisAndVid.Visible = False
        BtnHistory.Visible = False
        BtnVideo.Visible = False
        BtnPicFam.Visible = False

        ''End all active the picture of the users presentaion User form opened as BG_wroker
        TlpPicFam.Visible = False
        PnlPicFam.Visible = False

    End Sub

    ''' <summary>
    ''' Everything is hidden first, so showFamilyPnlBtn only needs to turn items on.
    ''' </summary>
    Private Sub showFamilyPnl()
        ''True if only the event buttons are visible on family mode


        PnlHisAndVid.Visible = False
        BtnHistory.Visible = False
        BtnVideo.Visible = False
        BtnPicFam.Visible = False

        Call showFamilyPnlBtn()

    End Sub


    Private Sub showFamilyPnlBtn()

        ' And binds before Or here, so in "Big" mode the family pictures button shows whatever the
        ' picture count; in "Full" mode it needs at least 10 pictures.
        If p_StrFamilyPicturesMax >= 10 And SetSize = "Full" Or SetSize = "Big" Then
            BtnPicFam.Visible = True

            Call TmrActionEnable()

        End If

        ' PnlHisAndVid shows when either history or video exists. It is never hidden here;
        ' showFamilyPnl hides it beforehand.
        If h_StrHistoryMax > 0 Then
            BtnHistory.Visible = True
            PnlHisAndVid.Visible = True
        Else
            BtnHistory.Visible = False
        End If


        If v_StrVideoMax > 0 Then
            BtnVideo.Visible = True
            PnlHisAndVid.Visible = True
        Else
            BtnVideo.Visible = False
        End If

    End Sub


    Private Sub setLPic()

        Dim PnlW As Integer
        Dim PnlH As Integer

        Dim PicLeft As Integer
        Dim PicTop As Integer

        ''When Pic clek as run, iCntl = 0
        If iCntl = 0 Then
            Exit Sub
        End If


        Dim PicShellW As Integer
        Dim PicShellH As Integer

        Dim BtnInfLs As Integer

        Dim BtnsA As Integer

        ' Slots 21 and 22 use the parent panel size PpW and PpH; lower slots use the last measured
        ' child panel.
        If iCntl < 21 Then
            PnlW = CpW            'Pnl_Width
            PnlH = CpH           'Pnl_Hight
        Else
            PnlW = PpW
            PnlH = PpH
        End If

        '600X450 Pixel Size
        'Width: 6
        'Height: 4.5
        'Radious: 300
        'Unit:inch

        'shell width of the Layout picture area and the Pictures named pnl
        PicShellW = (PnlW)
        PicShellH = (PnlH)

        PicLeft = 0
        PicTop = 0

        ' An "L" picture is 1.6 times the shell width and shifted left by a quarter shell. For
        ' example, a shell of 100 gives width 160 at left -25, spanning -25 to 135.
        If PicSizeStr = "L" Then

            arrPic(iCntl).Anchor = AnchorStyles.None

            arrPic(iCntl).Width = CInt(PicShellW * 1.6)
            arrPic(iCntl).Left = CInt(PicLeft - PicShellW / 4)

            arrPic(iCntl).Height = PicShellH
            arrPic(iCntl).Top = 0

        Else

            arrPic(iCntl).Width = PicShellW
            arrPic(iCntl).Left = 0

            arrPic(iCntl).Height = PicShellH
            arrPic(iCntl).Top = 0

        End If


        PnlH = arrPic(iCntl).Height

        Dim PnlW2 As Integer

        PnlW2 = arrPic(iCntl).Width

        Dim LeftOffTop As Integer

        If PicSizeStr = "L" Then
            LeftOffTop = CInt(((PnlW2 - PicShellW)) / 4)
        Else
            LeftOffTop = 0
        End If

        BtnInfLs = CInt(PicShellH / 8)      ''Hight of Font in button and labels..height of the item not proportion.

        BtnsA = CInt(PicShellW / 16)

        ' Example with an "L" picture, shell 100 by 120: BtnsA 6, LeftOffTop 15, BtnInfLs 15. The
        ' info button is 15 by 15 at (110, 105), because CInt(110.5) rounds to even.
        BtnInfLxC = CInt(PnlW2 - (LeftOffTop * 2.3) - (BtnsA * 2.5))
        BtnInfLyC = CInt(PnlH - (BtnsA * 2.5))
        BtnInfLsC = CInt(BtnsA * 2.5)

        BtnsLwC = CInt(BtnsA * 14)
        BtnsLhC = CInt(BtnInfLs)  ''Heigh of Buttoun box..1/3 of the Pnl height

        BtnsLlC = CInt(BtnsA + (LeftOffTop * 1.65)) ''Button Left

        BtnsLtC = CInt(BtnInfLs)   ''1/3 of the Pnl H

        arrBtnInf(iCntl).Size = New Size(BtnInfLsC, BtnInfLsC)
        arrBtnInf(iCntl).Location = New Point(BtnInfLxC, BtnInfLyC)


        arrBtnAddFam(iCntl).Size = New Size(BtnsLwC, BtnsLhC)

        ' In the same example the three 84-wide buttons sit at left 31 and tops 72, 88 and 105,
        ' each 15 high, stacked without overlap.
        arrBtnAddFam(iCntl).Location = New Point(BtnsLlC, CInt(BtnsLtC * 4.8))

        arrBtnAddPic(iCntl).Size = New Size(BtnsLwC, BtnsLhC)

        arrBtnAddPic(iCntl).Location = New Point(BtnsLlC, CInt(BtnsLtC * 5.9))

        arrBtnAddInf(iCntl).Size = New Size(BtnsLwC, BtnsLhC)

        arrBtnAddInf(iCntl).Location = New Point(BtnsLlC, CInt(BtnsLtC * 7))


    End Sub

    ''' <summary>
    ''' Same picture sizing as setLPic for the generation arrays, indexed by Ug and iCntlG, with no
    ''' button layout.
    ''' </summary>
    Private Sub setLPicGaros()

        Dim PnlW As Integer
        Dim PnlH As Integer
        Dim k As Integer
        Dim PicLeft As Integer
        Dim PicTop As Integer

        ''When Pic clek as run, iCntl = 0
        If iCntlG = 0 Then
            Exit Sub
        End If

        Dim PicShellW As Integer
        Dim PicShellH As Integer

        k = Ug

        If iCntlG < 21 Then
            PnlW = CpW            'Pnl_Width
            PnlH = CpH           'Pnl_Hight
        Else
            PnlW = PpW
            PnlH = PpH
        End If

        '600X450 Pixel Size
        'Width: 6
        'Height: 4.5
        'Radious: 300
        'Unit:inch

        'shell width of the Layout picture area and the Pictures named pnl
        PicShellW = (PnlW)
        PicShellH = (PnlH)

        PicLeft = 0
        PicTop = 0

        If PicSizeStr = "L" Then

            arrPicG(k, iCntlG).Anchor = AnchorStyles.None

            arrPicG(k, iCntlG).Width = CInt(PicShellW * 1.6)
            arrPicG(k, iCntlG).Left = CInt(PicLeft - PicShellW / 4)

            arrPicG(k, iCntlG).Height = PicShellH
            arrPicG(k, iCntlG).Top = 0

        Else

            arrPicG(k, iCntlG).Width = PicShellW
            arrPicG(k, iCntlG).Left = 0

            arrPicG(k, iCntlG).Height = PicShellH
            arrPicG(k, iCntlG).Top = 0
        End If


    End Sub

End Class
