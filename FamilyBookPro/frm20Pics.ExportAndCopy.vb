' Exports pictures to PowerPoint and copies picture files into folders under AppPath. It works
' from the shared lists User20PicName, picsize and Fam20MaxPic and the folder in
' FBPicFolderLocation. The PowerPoint handlers start PowerPoint through late binding, add blank
' slides and embed each picture file in the presentation. Single-picture actions use
' currentPicName, currentPicSize or LblPicNameText instead of the lists. Copying all pictures is
' handed to the loader form through UserPicNameCopy, DragPicCount and FormFocusLoader, while
' copying one picture is done here and the copy is then opened full screen.
Imports Microsoft.Office.Interop

Partial Public Class frm20Pics
    Inherits System.Windows.Forms.Form

    Private Sub BtnExportAllPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportAllPP.Click

        Application.DoEvents()

        Dim i As Integer
        ' PowerPoint is reached by late binding through CreateObject, so every member used below
        ' is resolved at run time rather than checked against the imported interop types.
        Dim oPPApp As Object = CreateObject("PowerPoint.Application")
        oPPApp.Visible = True
        Dim oPPPres As Object = oPPApp.Presentations.Add(True)
        Dim oPPSlide As Object
        Dim top As Integer
        Dim Width As Integer
        Dim left As Integer

        For i = 1 To Fam20MaxPic

            ' Each picture gets its own slide, appended after the last one with layout 12, the
            ' blank layout.
            oPPSlide = oPPPres.Slides.Add(oPPPres.Slides.Count + 1, 12)

            ' AddPicture takes left, top, width and height in that order, so the variable named
            ' top is passed as the height. A picture marked L is placed 700 by 520 at 10 from the
            ' left, and any other picture 420 by 520 at 140 from the left, both 10 from the top.
            If picsize(i) = "L" Then
                Width = 700
                top = 520
                left = 10
            Else
                Width = 420
                top = 520
                left = 140
            End If

            ' The False, True pair embeds the file in the presentation instead of linking it, so
            ' the slides keep the pictures even if the folder changes later.
            oPPSlide.Shapes.AddPicture(FBPicFolderLocation & "\" & User20PicName(i), False, True, left, 10, Width, top)

        Next

    End Sub

    Private Sub BtnCopyAllPicsShrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopyAllPicsShrink.Click

        ' The count and the copied names are filled in before frmLoaderShow runs, so the loader
        ' sees the whole set of pictures.
        DragPicCount = Fam20MaxPic

        For i = 1 To Fam20MaxPic
            UserPicNameCopy(i) = User20PicName(i)
        Next

        Application.DoEvents()

        ' This key tells the loader which job to run; the original-size copy handler below sends
        ' CopyFamilyPicOriginal instead.
        FormFocusLoader = "CopyFamilyPic"

        frmLoaderShow()

        Application.DoEvents()

        ' Closing and disposing happen only after frmLoaderShow has returned.
        loader.Close()
        loader.Dispose()

    End Sub


    ''' <summary>
    ''' Uses the same sizes as the all-pictures export, but only for the picture now shown, on one
    ''' new slide.
    ''' </summary>
    Private Sub BtnExport1PP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExport1PP.Click

        Application.DoEvents()

        Dim top As Integer
        Dim Width As Integer
        Dim left As Integer

        Dim oPPApp As Object = CreateObject("PowerPoint.Application")
        oPPApp.Visible = True
        Dim oPPPres As Object = oPPApp.Presentations.Add(True)
        Dim oPPSlide As Object = oPPPres.Slides.Add(oPPPres.Slides.Count + 1, 12)


        If currentPicSize = "L" Then
            Width = 700
            top = 520
            left = 10
        Else
            Width = 420
            top = 520
            left = 140
        End If

        oPPSlide.Shapes.AddPicture(FBPicFolderLocation & "\" & currentPicName, False, True, left, 10, Width, top)

    End Sub

    Private Sub LblUserFullName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblUserFullName.Click

    End Sub

    Private Sub LblUserFullName_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblUserFullName.MouseMove
        MouseMoveHide()
    End Sub

    ''' <summary>
    ''' Hides the PowerPoint panel and the copy panel when the pointer moves onto the name label or
    ''' PictureBox1.
    ''' </summary>
    Private Sub MouseMoveHide()

        TlpPp.Visible = False
        TlpCopyPic.Visible = False

    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        MouseMoveHide()
    End Sub

    Private Sub BtnCopy1PicsShrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopy1PicsShrink.Click

        ' Removes each of the twelve listed characters from famUserStr20Pics wherever it occurs.
        ' For Each walks the string as it was when the loop began, so replacing into the variable
        ' inside the loop skips nothing.
        For Each item In famUserStr20Pics

            Select Case item

                Case "<"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case ">"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "'"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "/"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "\"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case ":"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "*"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "?"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case ";"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "|"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "&"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case """"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)
            End Select
        Next

        Dim copyFolder As String
        Dim PicName As String

        copyFolder = AppPath & "\FBPrintScreen"

        If IO.Directory.Exists(copyFolder) = False Then
            IO.Directory.CreateDirectory(copyFolder)
        End If

        ' The copy is named FB-, the day, month and year, the time, and then the stored picture
        ' name, so repeated copies of one picture differ by timestamp.
        PicName = "FB-" & Format(Now, "ddMMyyyy") & "-" & Format(Now, "hhmmss") & "-" & User20PicName(iPicNum)

        ' From here on, any run-time error jumps to pofff at the end, quietly skipping the copy,
        ' the viewer and the message.
        On Error GoTo pofff

        ' findIfFileExist reads this path and reports its answer through findIfFileExistBoolean,
        ' which is tested next.
        findIfFileExistStr = FBPicFolderLocation & "\" & LblPicNameText.Text

        findIfFileExist()

        If findIfFileExistBoolean = True Then

            My.Computer.FileSystem.CopyFile(findIfFileExistStr, copyFolder & "\" & PicName)

        Else

            ' Only the values Heb and Eng of aLang set a text; messageOn20Pics then shows msgStr.
            If aLang = "Heb" Then msgStr = "התמונה לא נמצאה"
            If aLang = "Eng" Then msgStr = "Picture was not Found"

            messageOn20Pics()

            Exit Sub

        End If

        ' Opens the new copy in the Windows picture viewer, full screen, through rundll32.
        System.Diagnostics.Process.Start("rundll32", "shimgvw.dll,ImageView_Fullscreen " & ShellPath(copyFolder & "\" & PicName))

        ' Any aLang value other than Heb or Eng shows no confirmation.
        If aLang = "Heb" Then MsgBox("התמונה נשמרה בתיקיה " & vbCrLf & AppPath & "\FBPrintScreen" & vbCrLf & " עם קובץ בשם " & vbCrLf & PicName, MsgBoxStyle.MsgBoxRight)
        If aLang = "Eng" Then MsgBox("A Picture Saved in Folder " & vbCrLf & AppPath & "\FBPrintScreen" & vbCrLf & " With the Name " & vbCrLf & PicName, MsgBoxStyle.MsgBoxRtlReading)

pofff:

    End Sub

    Private Sub BtnCopyAllPicsOriginal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopyAllPicsOriginal.Click

        ' Same as the shrink copy above except for the loader key.
        DragPicCount = Fam20MaxPic

        For i = 1 To Fam20MaxPic
            UserPicNameCopy(i) = User20PicName(i)
        Next

        Application.DoEvents()

        FormFocusLoader = "CopyFamilyPicOriginal"

        frmLoaderShow()

        Application.DoEvents()

        loader.Close()
        loader.Dispose()

    End Sub

    ''' <summary>
    ''' Differs from BtnCopy1PicsShrink_Click only in its source folder, FBPicturesCopy under
    ''' AppPath; the copy still goes to FBPrintScreen.
    ''' </summary>
    Private Sub BtnCopy1PicOriginal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopy1PicOriginal.Click

        Dim copyPicFolder As String
        copyPicFolder = AppPath & "\FBPicturesCopy"


        For Each item In famUserStr20Pics

            Select Case item

                Case "<"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case ">"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "'"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "/"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "\"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case ":"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "*"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "?"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case ";"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "|"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case "&"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)

                Case """"c
                    famUserStr20Pics = famUserStr20Pics.Replace(item, String.Empty)
            End Select
        Next

        Dim PicName As String
        Dim prntScrFolder As String

        prntScrFolder = AppPath & "\FBPrintScreen"

        If IO.Directory.Exists(prntScrFolder) = False Then
            IO.Directory.CreateDirectory(prntScrFolder)
        End If

        PicName = "FB-" & Format(Now, "ddMMyyyy") & "-" & Format(Now, "hhmmss") & "-" & User20PicName(iPicNum)

        On Error GoTo pofff


        findIfFileExistStr = copyPicFolder & "\" & LblPicNameText.Text

        findIfFileExist()

        If findIfFileExistBoolean = True Then

            My.Computer.FileSystem.CopyFile(findIfFileExistStr, prntScrFolder & "\" & PicName)

        Else

            If aLang = "Heb" Then msgStr = "התמונה לא נמצאה"
            If aLang = "Eng" Then msgStr = "Picture was not Found"

            messageOn20Pics()

            Exit Sub

        End If

        System.Diagnostics.Process.Start("rundll32", "shimgvw.dll,ImageView_Fullscreen " & ShellPath(prntScrFolder & "\" & PicName))

        If aLang = "Heb" Then MsgBox("התמונה נשמרה בתיקיה " & vbCrLf & AppPath & "\FBPrintScreen" & vbCrLf & " עם קובץ בשם " & vbCrLf & PicName, MsgBoxStyle.MsgBoxRight)
        If aLang = "Eng" Then MsgBox("A Picture Saved in Folder " & vbCrLf & AppPath & "\FBPrintScreen" & vbCrLf & " With the Name " & vbCrLf & PicName, MsgBoxStyle.MsgBoxRtlReading)

pofff:

    End Sub

    Private Sub BtnExportAllPP20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportAllPP20.Click

        Application.DoEvents()

        Dim i As Integer
        Dim oPPApp As Object = CreateObject("PowerPoint.Application")
        oPPApp.Visible = True
        Dim oPPPres As Object = oPPApp.Presentations.Add(True)
        Dim oPPSlide As Object
        Dim top As Integer
        Dim Width As Integer
        Dim left As Integer

        ' Twenty pictures a slide, as in the gallery: 4 rows of 5 cells, each cell 144 by 135 on the
        ' 720 by 540 slide. Each picture is a fifth of its size in BtnExportAllPP_Click (140 or 84
        ' wide, 104 high), centred in its cell.
        For i = 1 To Fam20MaxPic

            ' A new slide starts at pictures 1, 21, 41 and so on, and the pictures in between land
            ' on the slide added last.
            If (i - 1) Mod 20 = 0 Then oPPSlide = oPPPres.Slides.Add(oPPPres.Slides.Count + 1, 12)

            If picsize(i) = "L" Then
                Width = 140
                left = 2
            Else
                Width = 84
                left = 30
            End If

            ' The column is (i - 1) Mod 5. For example, picture 7 is in column 1, so a picture
            ' marked L gets left 2 + 144 = 146.
            left = left + ((i - 1) Mod 5) * 144
            ' The row is ((i - 1) Mod 20) \ 5. Picture 7 is in row 1, so its top is 135 + 15 =
            ' 150; picture 21 starts back at row 0 on its new slide.
            top = (((i - 1) Mod 20) \ 5) * 135 + 15

            oPPSlide.Shapes.AddPicture(FBPicFolderLocation & "\" & User20PicName(i), False, True, left, top, Width, 104)

        Next

    End Sub

    Private Sub LblWait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblWait.Click

    End Sub

    Private Sub tmrAfter20_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAfter20.Tick

    End Sub

    ''' <summary>
    ''' Fills Cmb20 with one entry per group of 20 pictures, sets the starting text and button
    ''' states, fills CmbTime and disables the PowerPoint button when PPsAppExist is False.
    ''' </summary>
    Private Sub Loadnumbers()

        Dim ending As Integer
        Dim starting As Integer

        For i = 0 To pic20SetMaxCount - 1

            ' Group i covers pictures i*20+1 to i*20+20, and the last group is cut at Fam20MaxPic.
            ' With 45 pictures and 3 groups, the entries are 20 - 1, 40 - 21 and 45 - 41.
            starting = (i * 20) + 1
            ending = (i * 20) + 20

            If ending > Fam20MaxPic Then ending = Fam20MaxPic

            Cmb20.Items.Add(ending & " - " & starting)

        Next

        If Fam20MaxPic > 20 Then
            Cmb20.Text = "1-20"
        Else
            Cmb20.Text = "1-" & Fam20MaxPic
        End If


        If pic20SetMaxCount > 0 Then BtnForward.Enabled = True Else BtnForward.Enabled = False
        BtnBack.Enabled = False
        ' BtnForward keeps the state set here, enabled only when there are more than 20 pictures,
        ' because this test runs after the one on pic20SetMaxCount.
        If Fam20MaxPic > 20 Then BtnForward.Enabled = True Else BtnForward.Enabled = False
        If Fam20MaxPic <= 20 Then Cmb20.Enabled = False Else Cmb20.Enabled = True

        afterLoad = True

        ' CmbTime offers the whole numbers 1 to 10.
        For i = 1 To 10
            CmbTime.Items.Add(i)
        Next

        If PPsAppExist = False Then
            BtnExportPP.Enabled = False
        End If

    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click

    End Sub

    Private Sub PicBig_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicBig.DoubleClick
        HideBigPic()
    End Sub

    Private Sub PicBig_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicBig.DragLeave
    End Sub

    ''' <summary>
    ''' Records where inside PicBig the button went down; MouseMove uses this point as the grab
    ''' point.
    ''' </summary>
    Private Sub PicBig_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicBig.MouseDown
        PicBig.Cursor = Cursors.NoMove2D
        clickToMove = True
        MouseX = e.X
        MouseY = e.Y
    End Sub

    Private Sub PicBig_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicBig.MouseLeave
    End Sub

    ''' <summary>
    ''' e.X and e.Y are relative to PicBig, which moves with the mouse, so the grab point stays
    ''' under the pointer. Grabbed at X 50 and moved to X 60, the picture's Left grows by 10.
    ''' </summary>
    Private Sub PicBig_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicBig.MouseMove
        If clickToMove Then
            PicBig.Left -= (MouseX - e.X)
            PicBig.Top -= (MouseY - e.Y)
        End If
    End Sub

    Private Sub PicBig_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicBig.MouseUp
        clickToMove = False
    End Sub

    Private Sub PicBig_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicBig.Move
    End Sub


    Private Sub GetScreenshot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetScreenshot.Click

        Application.DoEvents()

        Dim myImage As Bitmap
        Dim g As Graphics = Nothing
        Dim SourcePoint As System.Drawing.Point = Me.Bounds.Location
        ' The bitmap is 8 pixels wider and taller than the form, and only its top-left area the
        ' size of PnlBigPic is filled.
        myImage = New Bitmap(Me.Bounds.Width() + 8, Me.Bounds.Height() + 8)

        g = Graphics.FromImage(myImage)

        ' Copies the screen area starting at the form's top-left corner, taking the width and
        ' height of PnlBigPic.
        g.CopyFromScreen(Me.Location, New Point(0, 0), New System.Drawing.Size(PnlBigPic.Width, PnlBigPic.Height))

        Dim PicName As String
        Dim Saveto As String

        ' Unlike the copy names above, this name uses the HH format, which runs 00 to 23.
        PicName = "FBPs - -" & Format(Now, "ddMMyyyy") & "-" & Format(Now, "HHmmss") & ".jpg"

        Saveto = AppPath & "\FBPrintScreen\" & PicName

        ' Bitmap.Save does not map "\" to the system's separator as the file calls do under Mono.
        myImage.Save(Saveto.Replace("\", IO.Path.DirectorySeparatorChar))

        System.Diagnostics.Process.Start("rundll32", "shimgvw.dll,ImageView_Fullscreen " & ShellPath(Saveto))

        If aLang = "Heb" Then msgStr = "התמונה נשמרה בתיקיה FBPrintScreen עם קובץ בשם " & PicName
        If aLang = "Eng" Then msgStr = "A Picture Saved in Folder FBPrintScreen Named " & PicName

        ' Both the bitmap and the Graphics object drawing on it are released only after the file
        ' has been saved and the viewer started.
        myImage.Dispose()
        g.Dispose()

    End Sub


End Class
