''' <summary>
''' Shows a file-management screen for the application folder: on load it sums the size of every
''' file under App_Path, reports the size and free space of the drive that holds that path, and
''' reads the picture-backup setting. It then shows a loader form modally before the user can work
''' with the screen. The picture, video and music buttons set the shared Shower field, which decides
''' which captions SetText writes and which folder the show-folder button opens in Explorer. Saving
''' persists settings and starts a timer that flashes a confirmation label and then clears it.
''' </summary>
Public Class FrmFileSet
    Dim Shower As String
    Dim snia As Integer
    Dim abort As Boolean
    Dim iFile As Integer = 0
    Dim iSize As Long = 0
#Region "Best way To determine an entire directory size VB.NET"
    ''' <summary>
    ''' Walks the file list and adds each file's length into the form fields iFile and iSize, which
    ''' are not reset here, so a second call adds to the earlier totals. The loop also ends once
    ''' abort is True. Any IO error, such as a missing folder or a denied subfolder, is reported in
    ''' a message box and the function returns -1.
    ''' </summary>
    Public Function GetFolderSize(ByVal DirPath As String, ByVal includeSubFolders As Boolean) As Long
        Try
            Dim sInfo As New System.IO.DirectoryInfo(DirPath)
            Dim sFiles() As System.IO.FileInfo
            If includeSubFolders Then
                sFiles = sInfo.GetFiles("*", IO.SearchOption.AllDirectories)
            Else
                sFiles = sInfo.GetFiles("*", IO.SearchOption.TopDirectoryOnly)
            End If
            Dim sEnum As IEnumerator = sFiles.GetEnumerator()
            ' With And rather than AndAlso, MoveNext is evaluated even when abort is already True.
            While sEnum.MoveNext() And Not abort
                iFile += 1
                iSize += CType(sEnum.Current, System.IO.FileInfo).Length
            End While
            ' The Double result is converted back into the Long field with rounding to even, so
            ' 1,572,864 bytes (1.5 MB) becomes 2 and 2,621,440 bytes (2.5 MB) becomes 2.
            iSize = iSize / 1024 / 1024
        Catch ex As Exception
            MsgBox("Error: " & ex.Message)
            Return -1
        End Try
    End Function


#End Region
    Private Sub FrmFileSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters here: top-form actions are stopped first, and BtnHome_Click turns them
        ' back on when this form closes.
        frmTop.StopAllFrmTopAction()
        SetFormLang()
        ' The label reads the iSize field, which now holds megabytes, rather than the function's
        ' return value.
        GetFolderSize(App_Path, True)
        lblFBFileSize.Text = iSize & "M"

        PartitionSize()
        GetApplicationInfo()
        ' The setting is kept as the text "True" or "False"; any other value leaves the box
        ' unchecked.
        If CopyPicBackup = "True" Then
            chkCopyPicBackup.Checked = True
        Else
            chkCopyPicBackup.Checked = False
        End If
        ' Drops the final character of App_Path, so "C:\App\" is shown as "C:\App". App_Path must
        ' not be empty, because Mid with a negative length throws.
        Dim iLenApp As Integer = Len(App_Path)
        LblApplicationPath.Text = Mid(App_Path, 1, iLenApp - 1)
        ' FormFocusLoader is set before the loader is shown. ShowDialog blocks the rest of Load
        ' until the loader closes.
        FormFocusLoader = "GetFielsInFolder"
        frmLoaderShow()
        Application.DoEvents()
    End Sub
    Private Sub frmLoaderShow()
        Dim LoaderFrm As loader = loader
        ' Right-to-left layout is used for Hebrew, and for English when aLangRtl is set.
        If aLang = "Heb" Or (aLang = "Eng" And aLangRtl = True) Then
            LoaderFrm.RightToLeft = Windows.Forms.RightToLeft.Yes
        Else
            LoaderFrm.RightToLeft = Windows.Forms.RightToLeft.No
        End If
        LoaderFrm.ShowDialog()
        ' Clearing the local variable does not close or dispose the default loader instance.
        LoaderFrm = Nothing
    End Sub

    ''' <summary>
    ''' Sets captions only for "Heb" or "Eng"; any other aLang keeps the designer texts. During
    ''' Load, Shower has not been set by any button, so its branches apply only when it already
    ''' holds "Pic" or "Vid".
    ''' </summary>
    Private Sub SetFormLang()
        If aLang = "Heb" Then
            Me.Text = "ניהול קבצים"
            BtnHome.Text = "בית"
            BtnSave.Text = "שמור"
            lblFBFileSizeTxt.Text = "גודל ספריית התוכנה"
            lblCSizeTxt.Text = "גודל דיסק"
            lblCTotleTxt.Text = "מקום פנוי בדיסק"
            BtnShowPicCopyFolder.Text = "הצג ספריית תמונות מועתקות"
            If Shower = "Pic" Then
                BtnShowFolder.Text = "הצג ספריית תמונות"
                LblShowFolder.Text = "ספריית תמונות שהועתקו וכווצו, כך שישמשו את התוכנה ויטענו מהר"
                LblShowPicCopyFolder.Text = "ספריית תמונות שהועתקו והגודל שלהם נשמר, כך ניתן לערוך אותם בעתיד"
                chkCopyPicBackup.Text = "העתק תמונות גם לספריית FBPicturesCopy"
                lblCopyPicBackup.Text = "כל תמונה מועתקת לספריית FBPictures ונדחסת, כך שתיטען מהר. בנוסף התמונה מועתקת איך שהיא לספרייה FBPicturesCopy למטרות עריכה עתידיות"
            End If
            If Shower = "Vid" Then
                BtnShowFolder.Text = "הצג ספריית וידאו"
                LblShowFolder.Text = "ספריית תמונות שהועתקו וכווצו, כך שישמשו את התוכנה ויטענו מהר"
            End If
            BtnVid.Text = "ניהול וידאו"
            BtnPic.Text = "ניהול תמונות"
            BtnMp3.Text = "ניהול מוסיקה"
        End If
        If aLang = "Eng" Then
            Me.Text = "Manage Files"
            BtnHome.Text = "Home"
            BtnSave.Text = "Save"
            lblFBFileSizeTxt.Text = "FBFile Folder Size"
            lblCSizeTxt.Text = "Disk Size"
            lblCTotleTxt.Text = "Free Space"
            BtnShowPicCopyFolder.Text = "Show Copied Pic Folder"
            If Shower = "Pic" Then
                BtnShowFolder.Text = "Show Pic Folder"
                LblShowFolder.Text = "Folder of the Application Pictures"
                LblShowPicCopyFolder.Text = "Folder of the Pictures for Future Edit"
                chkCopyPicBackup.Text = "Copy Pictures Also to FBPicturesCopy"
                lblCopyPicBackup.Text = "All Pictures are Copied to Application Folder and Shrink, By Checking here the Pictures are also Copied as is to FBPicturesCopy for Future Editing"
            End If
            BtnVid.Text = "Manage Video"
            BtnPic.Text = "Manage Pictures"
            BtnMp3.Text = "Manage Sound"
        End If
    End Sub
    ''' <summary>
    ''' Uses the Scripting runtime's drive list to find the drive whose letter equals the first
    ''' character of App_Path. It then fills the two disk labels with whole gigabytes.
    ''' </summary>
    Private Sub PartitionSize()
        Dim d As Scripting.Drive
        Dim iFreeGigaByte As Integer
        Dim Ssize As String

        Dim fs As Scripting.FileSystemObject = New Scripting.FileSystemObjectClass
        Dim s As System.Text.StringBuilder = New System.Text.StringBuilder

        Dim iTotleGigaByte As Integer
        Dim hSsize As String
        Dim driveLetter As String = Mid(App_Path, 1, 1)
        For Each d In fs.Drives
            ' The <> test is case-sensitive, so App_Path must start with the letter in the same
            ' case the drive reports.
            If d.DriveLetter <> driveLetter Then
            Else
                s.Append(d.DriveLetter & ":" & vbCrLf & "  Type:            " & d.DriveType.ToString & vbCrLf)
                ' A drive that is not ready adds only a "Not ready" line, and the two disk labels
                ' keep their previous text.
                If d.IsReady Then
                    s.Append("  File System:     " & d.FileSystem & vbCrLf & _
                    "  Free Space:      " & d.FreeSpace / 1024 / 1024 & vbCrLf & _
                    "  Total Size:      " & d.TotalSize / 1024 / 1024 & vbCrLf & _
                      "  Volume Name:     " & d.VolumeName & vbCrLf & _
                    "  Serial Number:   " & d.SerialNumber & vbCrLf & _
                    "--------------------" & vbCrLf)

                    ' Integer conversion rounds to even, so 1,610,612,736 free bytes (1.5 GB)
                    ' shows as 2G.
                    iFreeGigaByte = d.FreeSpace / 1024 / 1024 / 1024
                    iTotleGigaByte = d.TotalSize / 1024 / 1024 / 1024

                    Ssize = iFreeGigaByte
                    hSsize = iTotleGigaByte
                    Ssize = Ssize & "G"
                    hSsize = hSsize & "G"
                    ' lblCSize gets the total size and lblCTotle gets the free space, which
                    ' matches the captions.
                    lblCSize.Text = hSsize
                    lblCTotle.Text = Ssize
                Else
                    s.Append("  Not ready" & vbCrLf & _
                    "--------------------" & vbCrLf)
                End If
            End If
        Next
    End Sub

    Private Sub BtnPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub BtnMp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub BtnVid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' UpdateApplicationInfo stores the settings, including the CopyPicBackup value set by the
    ''' checkbox. The save button is then hidden until another change.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        UpdateApplicationInfo()
        BtnSave.Visible = False
        If aLang = "Heb" Then lblError.Text = "הפרטים נשמרו"
        If aLang = "Eng" Then lblError.Text = "Settings Saved"
        TmrMessage.Enabled = True
        ' Resetting the counter makes the flashing in TmrMessage_Tick start again from the first
        ' step.
        snia = 0
    End Sub

    ''' <summary>
    ''' Turns the top form's timed actions back on, which pairs with StopAllFrmTopAction in Load,
    ''' before closing and raising frmTop.
    ''' </summary>
    Private Sub BtnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHome.Click
        frmTop.TmrActionEnable()
        Me.Close()
        frmTop.BringToFront()
    End Sub
    Private Sub BtnPicSet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub BtnVidSet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub BtnMp3Set_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Runs on every change of Checked, including when the button is unchecked, because the new
    ''' state is not tested. It sets Shower before SetText so the picture captions are chosen.
    ''' </summary>
    Private Sub BtnPic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPic.CheckedChanged
        Shower = "Pic"
        TlpSet.Visible = True
        LblPath.Text = FBPicFolderLocation

        ' The copy-folder controls are shown only in picture mode; the video and music handlers
        ' hide them.
        BtnShowPicCopyFolder.Visible = True
        LblShowPicCopyFolder.Visible = True
        TlpCopyPic.Visible = True
        SetText()
        If aLang = "Heb" Then

            ' iFilePic and iSizePic are not computed on this form; they are only displayed here.
            LblFilesCount.Text = "יש " & iFilePic & " תמונות בספריית התמונות"
            lblFolderSize.Text = "גודל ספריית התמונות הוא: " & iSizePic & "M"
        End If
        If aLang = "Eng" Then
            LblFilesCount.Text = "There is " & iFilePic & " Pictures in FBPictures Folder"
            lblFolderSize.Text = "FBPictures Folder Size is: " & iSizePic & "M"
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the shared captions plus the ones that depend on Shower. It must run after Shower
    ''' is set, and an unknown Shower value leaves the folder captions unchanged.
    ''' </summary>
    Private Sub SetText()
        If aLang = "Heb" Then
            lblFBFileSizeTxt.Text = "גודל ספריית התוכנה"
            lblCSizeTxt.Text = "גודל דיסק"
            lblCTotleTxt.Text = "מקום פנוי בדיסק"
            If Shower = "Pic" Then
                BtnShowFolder.Text = "הצג ספריית תמונות"
                LblShowFolder.Text = "ספריית תמונות שהועתקו וכווצו, כך שישמשו את התוכנה ויטענו מהר"
                LblShowPicCopyFolder.Text = "ספריית תמונות שהועתקו והגודל שלהם נשמר, כך ניתן לערוך אותם בעתיד"
                chkCopyPicBackup.Text = "העתק תמונות גם לספריית FBPicturesCopy"
                lblCopyPicBackup.Text = "כל תמונה מועתקת לספריית FBPictures ונדחסת, כך שתיטען מהר. בנוסף התמונה מועתקת איך שהיא לספרייה FBPicturesCopy למטרות עריכה עתידיות"
            End If
            If Shower = "Vid" Then
                BtnShowFolder.Text = "הצג ספריית וידאו"
                LblShowFolder.Text = "ספריית הוידאו. יש להעתיק אליה ידנית את הקטעים, ואז לקשר למשפחות"
            End If
            If Shower = "Mp3" Then
                BtnShowFolder.Text = "הצג ספריית המוסיקה"
                LblShowFolder.Text = "ספריית המוסיקה. יש להעתיק אליה ידנית את הקטעים"

            End If
        End If
        If aLang = "Eng" Then
            lblFBFileSizeTxt.Text = "FBFile Folder Size"
            lblCSizeTxt.Text = "Disk Size"
            lblCTotleTxt.Text = "Free Space"
            If Shower = "Pic" Then
                BtnShowFolder.Text = "Show Pic Folder"
                LblShowFolder.Text = "Folder of the Application Pictures"
                LblShowPicCopyFolder.Text = "Folder of the Pictures for Future Edit"
                chkCopyPicBackup.Text = "Copy Pictures Also to FBPicturesCopy"
                lblCopyPicBackup.Text = "All Pictures are Copied to Application Folder and Shrink, By Checking here the Pictures are also Copied as is to FBPicturesCopy for Future Editing"
            End If
            If Shower = "Vid" Then
                BtnShowFolder.Text = "Show Vid Folder"
                LblShowFolder.Text = "Manually Copy the Video Clip, and then Link then to Families"
            End If
            If Shower = "Mp3" Then
                BtnShowFolder.Text = "Show Music Folder"
                LblShowFolder.Text = "Manually Copy the Music Files"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the picture handler: set Shower, point LblPath at the video folder, hide the
    ''' copy-folder controls, then refresh captions and counts.
    ''' </summary>
    Private Sub BtnVid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVid.CheckedChanged
        Shower = "Vid"

        TlpSet.Visible = True
        LblPath.Text = FBVidFolderLocation
        BtnShowPicCopyFolder.Visible = False
        LblShowPicCopyFolder.Visible = False
        TlpCopyPic.Visible = False
        SetText()
        If aLang = "Heb" Then

            LblFilesCount.Text = "יש " & iFileVid & " קטעי וידאו בספרייה"
            lblFolderSize.Text = "גודל ספריית הוידאו הוא: " & iSizeVid & "M"
        End If
        If aLang = "Eng" Then
            LblFilesCount.Text = "There is " & iFileVid & " Video Clips in FBVideo Folder"
            lblFolderSize.Text = "FBVideo Folder Size is: " & iSizeVid & "M"
        End If

    End Sub
    ''' <summary>
    ''' Same pattern for music, using FBMp3FolderLocation and the iFileMp3 and iSizeMp3 counts.
    ''' </summary>
    Private Sub BtnMp3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMp3.CheckedChanged
        Shower = "Mp3"

        TlpSet.Visible = True
        LblPath.Text = FBMp3FolderLocation
        BtnShowPicCopyFolder.Visible = False
        LblShowPicCopyFolder.Visible = False
        TlpCopyPic.Visible = False
        SetText()
        If aLang = "Heb" Then

            LblFilesCount.Text = "יש " & iFileMp3 & " קטעי מוסיקה בספריית המוסיקה"
            lblFolderSize.Text = "גודל ספריית המוסיקה הוא: " & iSizeMp3 & "M"
        End If
        If aLang = "Eng" Then
            LblFilesCount.Text = "There is " & iFileMp3 & " Music Files in FBSound Folder"
            lblFolderSize.Text = "FBSound Folder Size is: " & iSizeMp3 & "M"
        End If

    End Sub

    Private Sub BtnShowFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnShowFolder_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowFolder.Click
        ' If no media button has been chosen yet, Shower matches nothing and the empty string is
        ' passed to ShellPath.
        Dim LocationShow As String = ""
        If Shower = "Pic" Then LocationShow = FBPicFolderLocation
        If Shower = "Vid" Then LocationShow = FBVidFolderLocation
        If Shower = "Mp3" Then LocationShow = FBMp3FolderLocation
        Dim Explore As Process
        Explore = New Process
        Explore.StartInfo.FileName = "explorer.exe"
        Explore.StartInfo.Arguments = ShellPath(LocationShow)
        Explore.Start()
        ' WaitForExit blocks the UI thread, so this form does not respond until that explorer.exe
        ' process ends.
        If Not Explore.HasExited Then
            Explore.WaitForExit()
        End If
        Explore.Close()
        Explore.Dispose()
    End Sub


    Private Sub chkCopyPicBackup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCopyPicBackup.CheckedChanged

    End Sub

    ''' <summary>
    ''' Writes the same "True" or "False" text that Load reads, and shows the save button so the
    ''' change can be stored.
    ''' </summary>
    Private Sub chkCopyPicBackup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCopyPicBackup.Click
        If chkCopyPicBackup.Checked Then
            CopyPicBackup = "True"
        Else
            CopyPicBackup = "False"
        End If
        BtnSave.Visible = True
    End Sub
    ''' <summary>
    ''' Restores the label's idle state and stops the timer. Resetting snia lets the next message
    ''' flash from the start.
    ''' </summary>
    Private Sub lblErrorMsgStop()
        lblError.Text = ""
        lblError.BackColor = Color.LightSkyBlue
        TmrMessage.Enabled = False
        snia = 0
    End Sub
    ''' <summary>
    ''' Each tick raises snia by one. Ticks 1 to 8 alternate yellow and light blue, tick 9 changes
    ''' nothing, and at tick 10 lblErrorMsgStop clears the label, stops the timer and sets snia to
    ''' 0, so none of the colour lines below match.
    ''' </summary>
    Private Sub TmrMessage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrMessage.Tick
        snia = snia + 1
        If snia >= 10 Then
            lblErrorMsgStop()
        End If
        ' This runs even after the stop on tick 10, leaving the now-empty label visible.
        lblError.Visible = True
        If snia = 1 Then lblError.BackColor = Color.Yellow
        If snia = 2 Then lblError.BackColor = Color.LightSkyBlue
        If snia = 3 Then lblError.BackColor = Color.Yellow
        If snia = 4 Then lblError.BackColor = Color.LightSkyBlue
        If snia = 5 Then lblError.BackColor = Color.Yellow
        If snia = 6 Then lblError.BackColor = Color.LightSkyBlue
        If snia = 7 Then lblError.BackColor = Color.Yellow
        If snia = 8 Then lblError.BackColor = Color.LightSkyBlue
    End Sub

    Private Sub TlpTop_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpTop.Paint
    End Sub

    Private Sub LblApplicationPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblApplicationPath.Click

    End Sub

    Private Sub lblCSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCSize.Click

    End Sub

    Private Sub BtnShowPicCopyFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowPicCopyFolder.Click

        Dim Explore As Process
        Explore = New Process
        Explore.StartInfo.FileName = "explorer.exe"
        Explore.StartInfo.Arguments = ShellPath(AppPath & "\FBPicturesCopy")
        Explore.Start()
        If Not Explore.HasExited Then
            Explore.WaitForExit()
        End If
        Explore.Close()
        Explore.Dispose()
    End Sub
    ''' <summary>
    ''' Runs on every repaint; a ColorSelectInt of 0 keeps the designer colours.
    ''' </summary>
    Private Sub FrmFileSet_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If ColorSelectInt <> 0 Then setColor()
    End Sub
    ''' <summary>
    ''' Each value is a packed ARGB integer. The top panel uses the High shade, the buttons the base
    ''' shade and the control panel the Low shade.
    ''' </summary>
    Private Sub setColor()
        TlpTop.BackColor = Color.FromArgb(ColorSelectIntHigh)
        BtnHome.BackColor = Color.FromArgb(ColorSelectInt)
        BtnSave.BackColor = Color.FromArgb(ColorSelectInt)
        BtnShowPicCopyFolder.BackColor = Color.FromArgb(ColorSelectInt)
        BtnShowFolder.BackColor = Color.FromArgb(ColorSelectInt)
        BtnVid.BackColor = Color.FromArgb(ColorSelectInt)
        BtnPic.BackColor = Color.FromArgb(ColorSelectInt)
        BtnMp3.BackColor = Color.FromArgb(ColorSelectInt)
        ' Only these controls are recoloured; labels and the other panels keep their own colours.
        TlpControl.BackColor = Color.FromArgb(ColorSelectIntLow)
    End Sub
End Class
