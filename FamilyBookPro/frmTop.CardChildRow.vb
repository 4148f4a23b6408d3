Imports System.Timers
Imports OleDb
Imports System.IO
Imports System.Security.Cryptography
Imports System.Net.NetworkInformation
Imports System.Windows.Forms
Imports System.Resources
Imports System.ComponentModel.TypeConverter
Imports System.Management


Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The width of one children's column: half of HChild, narrowed so that all cFamNumSetEndC
    ''' columns fit WReso.
    ''' </summary>
    Private Function ChildColumnWidth() As Integer
        ChildColumnWidth = HChild * 1 / 2
        If (ChildColumnWidth * cFamNumSetEndC > WReso) Then
            ChildColumnWidth = WReso / (cFamNumSetEndC)
        End If
    End Function

    ''' <summary>
    ''' Builds one table for slots cFamNumSetStartC to cFamNumSetEndC, one column each, and on load
    ''' adds the Garas rows. Status, aLang and cFamNum decide visibility, text and font size.
    ''' </summary>
    Private Sub aoChildSetup()

        'Creates and Handles the Children Display Options.
        '1- Option -- All Children
        '2- Option -- Child1 Child2
        '3- Option -- Child1 Only
        '4- Option -- Child2 Only

        Dim cntl As Integer                                      'Var Used to Count
        Dim newHStr As String
        Dim TlpH, TlpW As Integer                                       'Variables Holds The Tabel Layout Hight and Width
        Dim newTlp As New TableLayoutPanel                      'Create New TableLayoutPanel Called "newTlp"
        Dim d As Integer                                        'Column Counter

        newHStr = WReso / 1024                                        'Set Var to Screen Resolution
        ' HChild * 1 / 2 is floating division, and storing it in an Integer rounds half to even:
        ' 301 gives 150 and 303 gives 152. The row is then narrowed so all columns fit WReso: 10
        ' columns of 150 on a width of 1280 become 128 each.
        TlpW = ChildColumnWidth()                                     'Set TlpW (TableLayoutPanel Width) to HChild X 1 / 2, Smaller If the Row Is Wider Then WReso
        ' Cells are twice as tall as wide, so 128 wide gives 256 high.
        TlpH = TlpW * 2                                               'Calculate TlpH To Be TlpW X 2

        'Start Build Table Layout Panael
        With newTlp                                                  'With
            .Size = New Size(TlpW * cFamNumSetEndC, TlpH)          'Set newTlp Size to TlpW * Total of Children X TlpH

            ' Only ttt 2 and 3 place the table. x centres it in PnlSet. Example: width 1200, TlpW
            ' 128 and 5 children give (1200 - 640) / 2 = 280. With ttt 3 the table drops one
            ' HChild lower.
            If ttt = 2 Then
                .Location = New Point((PnlSetW - TlpW * cFamNumSetEndC) / 2, HTop + HParent)        'Set Location
            End If

            If ttt = 3 Then
                .Location = New Point((PnlSetW - TlpW * cFamNumSetEndC) / 2, HTop + HParent + HChild)        'Set Location
            End If

            .Anchor = AnchorStyles.None                              'Anchor to New Location
            .Name = "TlpOne" & ttt                                  'Name Table Layout Panel
            AddHandler .MouseClick, AddressOf HandleDynamictlpMouseClick          'Add Handler to MouseClick
            .ColumnCount = cFamNumSetEndC                            'Set Columns Total

            For cntl = cFamNumSetStartC To cFamNumSetEndC           'For Total Sefer - Loop For Total Sefer
                .ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, TlpW))       'Set Column Size
            Next cntl
            ' Row 0 holds the picture panel, row 1 the date and row 2 the name button, split
            ' 80/5/15 of the height.
            .RowStyles.Add(New RowStyle(SizeType.Percent, 80))     'Set Row 1 Height to 80% Height
            .RowStyles.Add(New RowStyle(SizeType.Percent, 5))      'Set Row 2 Height to 5% Height
            .RowStyles.Add(New RowStyle(SizeType.Percent, 15))     'Set Row 3 Height to 15% Height
            .RowCount = 3                                            'Set Total to 3 Rows.

            ' cntl is the slot in the per-child arrays and d is the table column. Child2 shifts
            ' the slot: with cFamNumSetEndC 3, column 1 uses slot 3. Cell placement always uses d
            ' - 1.
            For d = cFamNumSetStartC To cFamNumSetEndC           'For Child1 - Child2=1 or Child2 - Child2=2
                If cFamNumSet = "Child2" Then                        'If "Child2"
                    cntl = d + cFamNumSetEndC - 1                   'Set Cntl to d + cFamNumSetEndC - 1
                Else                                                 'If "Child1"
                    cntl = d                                         'Set Cntl to d
                End If

                arrPic(cntl) = New PictureBox()                      'Create Array(cntl)
                arrBtn(cntl) = New Button()                          'Create Array(cntl)
                arrLbl(cntl) = New Label()                           'Create Array(cntl)

                arrBtnAddFam(cntl) = New Button()                    'Create Array(cntl)
                arrBtnAddPic(cntl) = New Button()                    'Create Array(cntl)
                arrBtnAddInf(cntl) = New Button()                    'Create Array(cntl)

                arrPnlNext(cntl) = New Panel()                       'Create Array(cntl)
                arrBtnNext(cntl) = New Button()                      'Create Array(cntl)
                arrBtnInf(cntl) = New Button()                       'Create Array(cntl)

                arrPnlPic(cntl) = New Panel()                        'Create Array(cntl)

                With arrPnlPic(cntl)                                 'With Panel
                    .Dock = DockStyle.Fill                           'Set Dock Value to Fill
                    ' CpH and CpW are read after the panel is placed in the table and before
                    ' setLPic runs. Keep that order.
                    newTlp.Controls.Add(arrPnlPic(cntl), d - 1, 0)   'Add Panel To TableLayoutPanel
                    CpH = .Height                                    'Capture Panel Height
                    CpW = .Width                                     'Capture Panel Width
                End With                                             'End of With

                ' iCntl is set before setLPic, which takes no arguments. The slot reaches it only
                ' through fields like this one, PicSizeStr, CpH and CpW, so keep these assignments
                ' above the call.
                iCntl = cntl

                With arrPic(cntl)                                    'With Picture
                    PicSizeStr = m_StrUsersPicDefsize(cntl)    'Set PicSizeStr to m_StrUsersPicDefsize(cntl)
                    arrPicSize(cntl) = m_StrUsersPicDefsize(cntl)

                    Call setLPic()                                   'Set PicTure Size
                    .SizeMode = PictureBoxSizeMode.StretchImage      'Set Picture SizeMode to StretchImage
                    .BorderStyle = BorderStyle.FixedSingle           'Set Picture BorderStyle to FixedSingle
                    ' findIfPicExist runs for both slot names on every pass, and only the lookup
                    ' matching cFamNumSet is kept. ImageLocation takes whatever findIfPicExistStr
                    ' holds after the call. Child2 reads the name one slot back (slot 3 uses name
                    ' 2) and fills arrPicName at that lower index.
                    findIfPicExistStr = FBPicFolderLocation & "\" & m_StrUsersPicDefName(cntl)       'Check if File Exist
                    findIfPicExist()
                    If cFamNumSet = "Child1" Then
                        .ImageLocation = findIfPicExistStr
                        arrPicName(cntl) = findIfPicExistStr
                    End If
                    findIfPicExistStr = FBPicFolderLocation & "\" & m_StrUsersPicDefName(cntl - 1)       'Check if File Exist
                    findIfPicExist()
                    If cFamNumSet = "Child2" Then
                        .ImageLocation = findIfPicExistStr
                        arrPicName(cntl - 1) = findIfPicExistStr
                    End If

                    .AllowDrop = True                                '.AllowDrop = True
                    pic = arrPic(cntl)
                    .Name = "Pic" & cntl                             'Name Control
                    ' Tag carries the array slot with the control, since the control's position in
                    ' the table follows d instead.
                    .Tag = cntl                                      'Set Tag to Cntl Name
                    arrPnlPic(cntl).Controls.Add(arrPic(cntl))       'ArrPnlPic(cntl) Add arrPic(cntl) To Its Controls
                End With                                             'End With

                With arrBtnInf(cntl)                                 'With Button
                    .Name = "BtnShowInf" & cntl                      'Name Button

                    If m_StrUsersPicDefsize(d) = "L" Then             'If Picture Size = "L"
                        .Size = New Size(BtnInfLsC, BtnInfLsC)       'Set Size
                        .Location = New Point(BtnInfLxC, BtnInfLyC)  'Set Location
                    Else                                             'Other Picture Size
                        .Size = New Size(BtnInfLsC, BtnInfLsC)       'Set Size
                        .Location = New Point(BtnInfLxC, BtnInfLyC)  'Set Location
                    End If                                           'End if Picture Size="L"

                    findIfIconExistStr = FBIconPath & "\FB_Info.png"          'Check if File Exist
                    findIfIconExist()                                'Check if File Exist - Procedure
                    If findIfIconExistBoolean Then                       'If True
                        ' Image.FromFile keeps the icon file locked while the image lives, and
                        ' each child loads its own copy.
                        .BackgroundImage = Image.FromFile(findIfIconExistStr)   'Set Btn Image
                        .BackgroundImageLayout = ImageLayout.Stretch     'Set Btn ImageLayout
                    End If                                           'End if

                    ' Show and Edit give the info button and the edit buttons opposite visibility.
                    ' Any other Status leaves both at the control default, which is visible.
                    If Status = "Show" Then                          'Set Visibility
                        .Visible = True                              'Set Visibility = True
                    End If

                    If Status = "Edit" Then                          'Set Visibility
                        .Visible = False                             'Set Visibility = False
                    End If

                    arrPic(cntl).Controls.Add(arrBtnInf(cntl))       'arrPic(cntl) Add arrBtnInf(cntl) To Its Controls
                End With                                             'End With

                With arrBtnAddFam(cntl)
                    ' More than 10 family entries switch the small buttons and the date label to 7
                    ' pt, and the name to 9 pt.
                    If cFamNum > 10 Then
                        .Font = New System.Drawing.Font("Tahoma", 7, FontStyle.Regular)
                    Else
                        .Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)
                    End If
                    ' A zero family id means no family is linked. The button then offers Add
                    ' Family, and further down the arrow button gets the end icon instead of the
                    ' down arrow. Any aLang other than Heb or Eng leaves the text empty.
                    If m_StrUsersLoadFamId(cntl) = 0 Then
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

                    .Name = "BtnAddFam" & cntl
                    .Size = New Size(BtnsLwC, BtnsLhC)
                    ' The three edit buttons stack at multiples of BtnsLtC, rounded to Integer.
                    ' With BtnsLtC 20 they sit at 96, 118 and 140.
                    .Location = New Point(BtnsLlC, BtnsLtC * 4.8)
                    If Status = "Show" Then              'Setting Buttons Visibility
                        .Visible = False
                    End If

                    If Status = "Edit" Then              'Setting Buttons Visibility
                        .Visible = True
                    End If
                    arrPic(cntl).Controls.Add(arrBtnAddFam(cntl))
                End With

                With arrBtnAddPic(cntl)
                    If cFamNum > 10 Then
                        .Font = New System.Drawing.Font("Tahoma", 7, FontStyle.Regular)
                    Else
                        .Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)
                    End If
                    If aLang = "Heb" Then
                        .Text = "עריכת תמונות"
                    End If

                    If aLang = "Eng" Then
                        .Text = "Edit Pictures"
                    End If

                    .Name = "BtnAddPic" & cntl                          'Naming Control
                    .Size = New Size(BtnsLwC, BtnsLhC)                  'Setting Size of Button
                    .Location = New Point(BtnsLlC, BtnsLtC * 5.9)       'Setting Location X Y of Button On Screen

                    If Status = "Show" Then                          'Setting Buttons Visibility
                        .Visible = False                                   'Hide Buttons
                    End If

                    If Status = "Edit" Then              'Setting Buttons Visibility
                        .Visible = True
                    End If

                    arrPic(cntl).Controls.Add(arrBtnAddPic(cntl))
                End With

                With arrBtnAddInf(cntl)
                    If cFamNum > 10 Then
                        .Font = New System.Drawing.Font("Tahoma", 7, FontStyle.Regular)
                    Else
                        .Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)
                    End If
                    If aLang = "Heb" Then
                        .Text = "עריכת פרטים"
                    End If

                    If aLang = "Eng" Then
                        .Text = "Edit Details"
                    End If
                    .Name = "BtnAddInf" & cntl             'Naming Control
                    .Size = New Size(BtnsLwC, BtnsLhC)              'Setting Size of Button
                    .Location = New Point(BtnsLlC, BtnsLtC * 7)              'Setting Location X Y of Button On Screen
                    If Status = "Show" Then 'Setting Buttons Visibility
                        .Visible = False                                 'Hide Buttons
                    End If

                    If Status = "Edit" Then              'Setting Buttons Visibility
                        .Visible = True
                    End If
                    arrPic(cntl).Controls.Add(arrBtnAddInf(cntl))
                End With

                With arrLbl(cntl)                                    'With Label
                    .Dock = DockStyle.Fill                           'Set Dock Value to Fill
                    If cFamNum > 10 Then
                        .Font = New System.Drawing.Font("Tahoma", 7, FontStyle.Regular)        'Set Font
                    Else
                        .Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)        'Set Font
                    End If

                    ' iUser must hold the slot before DateFormatIndexSet, which takes no arguments
                    ' and fills m_StrUsersDateFormat, read on the next line.
                    iUser = cntl
                    DateFormatIndexSet()            'Set m_StrUsersDateFormat
                    .Text = m_StrUsersDateFormat                             'Set Label Text To The DOB
                    .TextAlign = ContentAlignment.TopCenter          'Set Contect Align
                    ' RowCount was fixed at 3 before the loop, so RowCount - 2 is the date row and
                    ' RowCount - 1 is the name row below it.
                    newTlp.Controls.Add(arrLbl(cntl), d - 1, newTlp.RowCount - 2) 'Add  To TableLayoutPanel
                End With                                             'End With

                With arrPnlNext(cntl)                                'With Panel
                    .Dock = DockStyle.Fill                           'Set Dock Value to Fill
                    newTlp.Controls.Add(arrPnlNext(cntl), d - 1, newTlp.RowCount - 1) 'Add  To TableLayoutPanel
                End With                                             'End With

                With arrBtn(cntl)                                    'With Button
                    .Dock = DockStyle.Fill                           'Set Dock Value to Fill
                    If cFamNum > 10 Then
                        .Font = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)        'Set Font
                    Else
                        .Font = New System.Drawing.Font("Tahoma", 12, FontStyle.Bold)        'Set Font
                    End If
                    .Text = m_StrUsersName(cntl)                         'Set Button Text From Database
                    ' Named by column d, while the picture and edit buttons use slot cntl. In
                    ' Child2 mode the two numbers differ.
                    .Name = "Btn" & d            'Set Name
                    arrPnlNext(cntl).Controls.Add(arrBtn(cntl))          'ArrPnlNext(cntl) Add arrBtn(cntl) To Its Controls

                End With                                             'End With

                With arrBtnNext(cntl)                                'With Btn
                    If m_StrUsersLoadFamId(cntl) = 0 Then                  'If No Family Linked Set End Icon, Else Set Down Arrow
                        findIfIconExistStr = FBIconPath & "\FB_End.png"          'Check if File Exist
                        findIfIconExist()                                'Check if File Exist - Procedure
                        If findIfIconExistBoolean Then                       'If True
                            .BackgroundImage = Image.FromFile(findIfIconExistStr)   'Set Btn Image
                        End If                                           'End if
                    Else                                                 'If Family Linked Set Down Arrow
                        findIfIconExistStr = FBIconPath & "\FB_Down.png"          'Check if File Exist
                        findIfIconExist()                                'Check if File Exist - Procedure
                        If findIfIconExistBoolean Then                       'If True
                            .BackgroundImage = Image.FromFile(findIfIconExistStr)   'Set Btn Image
                        End If                                           'End if
                    End If                                               'End of If

                    .BackgroundImageLayout = ImageLayout.Stretch         'Set Btn ImageLayout

                    ' The arrow is capped at the name panel's height and then made square.
                    If .Height > arrPnlNext(cntl).Height Then            'Make Sure Btn Isn't Higher Then The Panel
                        .Height = arrPnlNext(cntl).Height
                    End If
                    .Width = .Height                                         'Set Button Width To Button Height

                    ' The arrow sits inside the name button, drawn over it.
                    arrBtn(cntl).Controls.Add(arrBtnNext(cntl))              'arrBtn(cntl) Add arrBtnNext(cntl) To Its Controls
                End With                                                 'End With

                PnlSet.Controls.Add(newTlp)        'Add Layout Panel (newTlp) To The Gloabel Var PnlSet

                ' Handlers go onto the freshly created controls, so each control gets each handler
                ' once per build.
                AddHandler arrBtn(cntl).Click, AddressOf HandleDynamicButtonClick      'Add Handler to arrBtn
                AddHandler arrBtn(cntl).MouseMove, AddressOf HandleDynamicButtonMouseMove    'Add Handler to MouseMove
                AddHandler arrBtn(cntl).MouseLeave, AddressOf HandleDynamicButtonMouseLeave

                AddHandler arrBtnInf(cntl).Click, AddressOf HandleDynamicButtonInfClick
                AddHandler arrBtnInf(cntl).MouseMove, AddressOf HandleDynamicButtonInfMouseMove

                AddHandler arrBtnAddFam(cntl).Click, AddressOf HandleDynamicButtonAddFamClick  'Add Handler to Click
                AddHandler arrBtnAddPic(cntl).Click, AddressOf HandleDynamicButtonAddPicClick  'Add Handler to Click
                AddHandler arrBtnAddInf(cntl).Click, AddressOf HandleDynamicButtonAddInfClick  'Add Handler to Click

                AddHandler arrBtnAddFam(cntl).MouseMove, AddressOf HandleDynamicButtonAddFamMouseMove
                AddHandler arrBtnAddPic(cntl).MouseMove, AddressOf HandleDynamicButtonAddPicMouseMove
                AddHandler arrBtnAddInf(cntl).MouseMove, AddressOf HandleDynamicButtonAddInfMouseMove

                AddHandler arrBtnInf(cntl).MouseLeave, AddressOf HandleDynamicButtonMouseLeave
                AddHandler arrBtnAddFam(cntl).MouseLeave, AddressOf HandleDynamicButtonMouseLeave
                AddHandler arrBtnAddPic(cntl).MouseLeave, AddressOf HandleDynamicButtonMouseLeave
                AddHandler arrBtnAddInf(cntl).MouseLeave, AddressOf HandleDynamicButtonMouseLeave

                ' MouseMove gets two handlers. Both run, in the order added.
                AddHandler arrPic(cntl).MouseMove, AddressOf newPictureBox_Mouseup
                AddHandler arrPic(cntl).DragEnter, AddressOf newPictureBox_DragDrop
                AddHandler arrPic(cntl).MouseMove, AddressOf newPictureBox_MouseMove
                AddHandler arrPic(cntl).MouseClick, AddressOf newPictureBox_MouseClick
                AddHandler arrPic(cntl).MouseLeave, AddressOf newPictureBox_MouseLeave

            Next d

        End With
        ' ttt advances after every build, so the next table gets its own name and the next
        ' vertical slot.
        ttt = ttt + 1

        ' On refresh only the children row is rebuilt. The Garas rows are built on load only.
        If LoadOrRefresh = "Refresh" Then
            Exit Sub
        End If

        ' Each side is built only when its count is above zero.
        If g_StrUserGMax(1) > 0 Then
            'Garas Left
            Call aoChildSetupGaros()
        End If

        If g_StrUserGMax(2) > 0 Then
            'Garas Right
            Call aoChildSetupGrosa()
        End If

    End Sub

    ''' <summary>
    ''' Builds the first Garas row beside the children row, with columns sized to fit the gap the
    ''' children leave.
    ''' </summary>
    Private Sub aoChildSetupGaros()
        Dim cntl As Integer                                      'Var Used to Count
        Dim TlpW, TlpH, Gx As Integer                               'Variables Holds The Tabel Layout Hight and Width
        Dim newTlp As TableLayoutPanel                          'TableLayoutPanel Called "newTlp"
        ' Local half-gap that shadows the field of the same name. Inside this routine the full
        ' panel width is reached only as Me.PnlSetW.
        Dim PnlSetW As Integer                     'Variable Holds Half of the Space Left Beside the Children
        Dim PnlSetXT As Integer
        Dim ww, qq, rr As Integer
        Dim cboGor As Integer
        Dim newHStr As String                                        'Holds Screen Resolution Ratio
        Dim d As Integer                                             'Column Counter

        ' Index 1 selects the first side, both in the count table and as row ww of the
        ' two-dimensional arrays.
        cboGor = 1
        Ug = 1                                                       'Var To Identify Display Of Garas from Left. 
        ww = 1
        rr = g_StrUserGMax(cboGor)
        newTlp = New TableLayoutPanel
        newHStr = WReso / 1024                                        'Set Var to Screen Resolution
        TlpW = HChild * 1 / 2                                        'Set TlpW (TableLayoutPanel Width) to HChild X 1 / 2
        If TlpW * rr > WReso Then                                    'If TlpW Greater Then WReso
            TlpW = WReso / rr                                        'Make TlpW Smaller
        End If                                                       'End of Placement Check
        TlpH = TlpW * 2                                              'Calculate TlpH To Be TlpW X 2
        ' Gap on each side of the children row. It multiplies the children's column width, sized
        ' as in aoChildSetup, by the children count. Example: panel 1200, column 128 and 5 children give (1200 - 640) /
        ' 2 = 280.
        PnlSetW = (Me.PnlSetW - (ChildColumnWidth() * cFamNumSetEndC)) / 2       'Calculate PnlSetW Variable To Be (Panel Width - Children Width) / 2
        If PnlSetW < 0 Then PnlSetW = 0                              'No Room Left Beside Children Wider Then the Panel
        qq = TlpW * rr                                               'Need to Find out if TlpW is getting bigger then PnlSetW, If So Make TlpW smaller.

        ' If rr columns would overflow the gap, the columns shrink to fit it and turn taller (2.4
        ' instead of 2). Example: rr 3 and TlpW 128 need 384 > 280, so TlpW = 93, TlpH = 223, and
        ' PnlSetXT = 0 because the leftover 0.5 rounds to even.
        If qq > PnlSetW Then                                         'If Pulled by Variables bigger then PnlSet, make TlpW smaller
            TlpW = PnlSetW / rr
            TlpH = TlpW * 2.4
            PnlSetXT = ((PnlSetW - (TlpW * rr)) / 2)                 'Hod Var to make sure Form loads in Right and Center
        Else
            PnlSetXT = ((PnlSetW - (TlpW * rr)) / 2)                 'Hod Var to make sure Form loads in Right and Center
        End If                                                       'End Check If qq -> PnlSetW

        ' DoEvents pumps pending window messages here, so queued handlers such as clicks can run
        ' before this row exists.
        Application.DoEvents()
        'Start Build Table Layout Panael
        With newTlp                                                  'With
            .Size = New Size(TlpW * rr, TlpH)          'Set newTlp Size to TlpW * Total of Children X TlpH

            ' Me.PnlSetW - PnlSetW is where the children's span ends, so the row fills the gap
            ' past the children and PnlSetXT centres it there. With a full width of 1200 and a gap
            ' of 280 the row starts at 920 plus PnlSetXT. The top is the same HTop + HParent the
            ' children row uses when ttt is 2.
            .Location = New Point(Me.PnlSetW - PnlSetW + PnlSetXT, HTop + HParent)        'Set Location

            .Anchor = AnchorStyles.None                              'Anchor to New Location
            .Name = "TlpGaros"                                       'Name Table Layout Panel
            AddHandler .MouseClick, AddressOf HandleDynamictlpMouseClick          'Add Handler to MouseClick
            .ColumnCount = rr                            'Set Columns Total

            For cntl = 1 To rr           'For Total Sefer - Loop For Total Sefer
                .ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, TlpW))       'Set Column Size
            Next cntl
            ' Bands of cFamNum + rr pick the row split: up to 7 gives 80/5/15, 8 to 10 gives
            ' 77/5/18, and 11 or more gives 75/5/20. The name row grows as the total rises.
            If cFamNum + rr <= 7 Then                                    'If 7 or Less, Set the Rows to Hight
                .RowStyles.Add(New RowStyle(SizeType.Percent, 80))     'Set Row 1 Height to 80% Height
                .RowStyles.Add(New RowStyle(SizeType.Percent, 5))      'Set Row 2 Height to 5% Height
                .RowStyles.Add(New RowStyle(SizeType.Percent, 15))     'Set Row 3 Height to 15% Height
            End If

            If cFamNum + rr > 7 And cFamNum + rr < 11 Then          ' If Between 8 To 10, Slightly bigger.
                .RowStyles.Add(New RowStyle(SizeType.Percent, 77))     'Set Row 1 Height to 77% Height
                .RowStyles.Add(New RowStyle(SizeType.Percent, 5))      'Set Row 2 Height to 5% Height
                .RowStyles.Add(New RowStyle(SizeType.Percent, 18))     'Set Row 3 Height to 18% Height
            End If

            If cFamNum + rr >= 11 Then              'Else is 11 or more Make it bigger!
                .RowStyles.Add(New RowStyle(SizeType.Percent, 75))     'Set Row 1 Height to 75% Height
                .RowStyles.Add(New RowStyle(SizeType.Percent, 5))      'Set Row 2 Height to 5% Height
                .RowStyles.Add(New RowStyle(SizeType.Percent, 20))     'Set Row 3 Height to 20% Height
            End If

            .RowCount = 3

            For d = 1 To rr           'For Child1 - Child2=1 or Child2 - Child2=2
                Gx = cntl + cFamNumSetEndC
                If cFamNumSet = "Child2" Then                        'If "Child2"
                    ' Child2 shifts the slot by rr: with rr 3, column 1 uses slot 3.
                    cntl = d + rr - 1                                'Set Cntl to d + rr - 1
                Else                                                 'If "Child1"
                    cntl = d                                         'Set Cntl to d
                End If

                arrPicG(ww, cntl) = New PictureBox()                      'Create Array(cntl)
                arrBtnG(ww, cntl) = New Button()                          'Create Array(cntl)
                arrLblG(ww, cntl) = New Label()                           'Create Array(cntl)
                arrPnlNextG(ww, cntl) = New Panel()                       'Create Array(cntl)
                arrPnlPicG(ww, cntl) = New Panel()                        'Create Array(cntl)
                With arrPnlPicG(ww, cntl)                                 'With Panel
                    .Dock = DockStyle.Fill                           'Set Dock Value to Fill
                    newTlp.Controls.Add(arrPnlPicG(ww, cntl), d - 1, 0)      'Add Panel To TableLayoutPanel
                    CpH = .Height                                    'Capture Panel Height
                    CpW = .Width                                     'Capture Panel Width
                End With                                             'End of With

                ' iCntlG is set before setLPicGaros, which takes no arguments.
                iCntlG = cntl

                With arrPicG(ww, cntl)                                    'With Picture
                    PicSizeStr = g_StrUserGPicSize(ww, cntl)             'Set PicSizeStr to g_StrUserGPicSize(ww, cntl)
                    arrPicSize(cntl) = g_StrUserGPicSize(ww, cntl)

                    Call setLPicGaros()                                   'Set PicTure Size
                    .SizeMode = PictureBoxSizeMode.StretchImage      'Set Picture SizeMode to StretchImage
                    .BorderStyle = BorderStyle.FixedSingle           'Set Picture BorderStyle to FixedSingle
                    findIfPicExistStr = FBPicFolderLocation & "\" & g_StrUserGPicName(ww, cntl) 'Check if File Exist
                    findIfPicExist()
                    ' Unlike the children row, the picture is set whatever cFamNumSet holds.
                    .ImageLocation = findIfPicExistStr
                    pic = arrPicG(ww, cntl)
                    ' The 1 in PicG1 and BtnG1 matches ww.
                    .Name = "PicG1" & cntl                           'Name Control
                    arrPnlPicG(ww, cntl).Controls.Add(arrPicG(ww, cntl))     'ArrPnlPic(cntl) Add arrPic(cntl) To Its Controls
                End With                                             'End With

                With arrLblG(ww, cntl)                                    'With Label
                    .Dock = DockStyle.Fill                           'Set Dock Value to Fill
                    ' Date and name fonts shrink in the same cFamNum + rr bands as the rows.
                    If cFamNum + rr <= 7 Then
                        .Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)        'Set Font
                    ElseIf cFamNum + rr > 7 And cFamNum + rr < 11 Then
                        .Font = New System.Drawing.Font("Tahoma", 6, FontStyle.Regular)        'Set Font
                    ElseIf cFamNum + rr >= 11 Then
                        .Font = New System.Drawing.Font("Tahoma", 6, FontStyle.Regular)        'Set Font
                    End If
                    .Text = g_StrUserGDate(ww, cntl)           'Set Label to The DOB
                    .TextAlign = ContentAlignment.TopCenter          'Set Contect Align
                    newTlp.Controls.Add(arrLblG(ww, cntl), d - 1, newTlp.RowCount - 2) 'Add  To TableLayoutPanel
                End With                                             'End With

                With arrPnlNextG(ww, cntl)                                'With Panel
                    .Dock = DockStyle.Fill                           'Set Dock Value to Fill
                    newTlp.Controls.Add(arrPnlNextG(ww, cntl), d - 1, newTlp.RowCount - 1) 'Add  To TableLayoutPanel
                End With                                             'End With

                With arrBtnG(ww, cntl)                                    'With Button
                    .Dock = DockStyle.Fill                           'Set Dock Value to Fill
                    If cFamNum + rr <= 7 Then
                        .Font = New System.Drawing.Font("Tahoma", 11, FontStyle.Bold)        'Set Font
                    ElseIf cFamNum + rr > 7 And cFamNum + rr < 11 Then
                        .Font = New System.Drawing.Font("Tahoma", 9, FontStyle.Bold)        'Set Font
                    ElseIf cFamNum + rr >= 11 Then
                        .Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)        'Set Font
                    End If
                    .Text = g_StrUserGName(ww, cntl)                'Set Button Text
                    .Name = "BtnG1" & d            'Set Name
                    arrPnlNextG(ww, cntl).Controls.Add(arrBtnG(ww, cntl))          'ArrPnlNext(cntl) Add arrBtn(cntl) To Its Controls
                End With                                             'End With

                PnlSet.Controls.Add(newTlp)        'Add Layout Panel (newTlp) To The Gloabel Var PnlSet

            Next d

        End With

    End Sub

End Class
