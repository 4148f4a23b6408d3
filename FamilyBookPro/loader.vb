' Shows a small progress dialog and runs one background job, chosen by the shared mode strings
' FormFocusLoader, FormFocus20PicsShow and FormFocusAddPics. The jobs are: checking dragged
' pictures, saving pictures assigned to person, couple or family slots, copying a start-page
' picture, copying a family's pictures into a new timestamped folder, measuring media folder
' sizes, or laying the current family out on a slide. loader_Load picks the job and starts
' BackgroundWorker1. DoWork then writes to the progress bar and status label itself and hands
' results back through fields of varaiables, such as msgStr, picFileError and the picture arrays.
' The jobs finish through CloseLoader, which resets the modes and the error count before closing.
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Imports System.Globalization.CultureInfo
Imports System.Drawing.StringFormat
Public Class loader
    ''' <summary>
    ''' When True, GetFolderSize stops adding files and leaves the partial count and size in iFile
    ''' and iSize.
    ''' </summary>
    Dim abort As Boolean
    ''' <summary>
    ''' Set by CloseLoader so that loader_Disposed does not run the cleanup a second time.
    ''' </summary>
    Dim CloseR As Boolean
    ''' <summary>
    ''' Target folder built by the copy jobs in DoWork; both DoWork and the cancel button open it in
    ''' Explorer.
    ''' </summary>
    Dim FBPrintScreenFolder As String
    ''' <summary>
    ''' File count from the latest GetFolderSize call; DoWork copies it out right after each call,
    ''' because the next call resets it.
    ''' </summary>
    Private iFile As Integer = 0
    ''' <summary>
    ''' Total size from the latest GetFolderSize call, in whole megabytes once that call finishes.
    ''' </summary>
    Private iSize As Long = 0
    Dim cahcePsFamid(1000) As Integer
    Dim cahcePsUserid(2000, 24) As Integer
    Dim DoFamMinus As Integer
    Dim DoUserMinus As Integer
    Dim CheckForFam As Integer
    Dim CheckForUser As Integer
    Dim ParentNum As Integer
    Dim Check4G As Boolean
    Dim Can4G As Boolean
    Dim cahcePsMaxfam As Integer
    Dim cahcePsMaxUser As Integer
    Dim cachePsFamNum As Integer
    Dim cahcePsMaxfamSys As Integer
    Dim cahcePsMaxUserSys As Integer
    Dim cahcePsFamName(1000) As String
    Dim cahcePsUserName(2000, 24) As String
    Dim cahcePsFamidAbaTemp As Integer
    Dim cahcePsFamidImaTemp As Integer
    Dim cahcePsFamidFatherTemp As Integer

    Dim checkDevorseFam As Integer
    Dim SearchUserId As Integer


    Private Sub ProgressBar1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click

    End Sub
    ''' <summary>
    ''' Only "Heb" and "Eng" change the caption; any other language value keeps the designer text.
    ''' </summary>
    Private Sub SetFormLang()

        If aLang = "Heb" Then
            BtnCancel.Text = "עצור פעולה"
        End If

        If aLang = "Eng" Then
            BtnCancel.Text = "Stop Action"
        End If
    End Sub

    ''' <summary>
    ''' Reaches CloseLoader when the form is disposed without it, so the mode strings and
    ''' picFileError are still reset for the next run.
    ''' </summary>
    Private Sub loader_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If CloseR = False Then CloseLoader()
    End Sub

    Private Sub loader_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
    End Sub

    ''' <summary>
    ''' Walks every file under DirPath and leaves the count and megabyte total in the iFile and
    ''' iSize fields, which callers read instead of the return value.
    ''' </summary>
    Public Function GetFolderSize(ByVal DirPath As String, ByVal includeSubFolders As Boolean) As Long
        Try
            ' The counters are fields shared by successive calls, so each call starts them at 0.
            iFile = 0
            iSize = 0
            Dim FI As FileInfo()
            Dim DI As New DirectoryInfo(DirPath)
            If includeSubFolders Then
                FI = DI.GetFiles("*", SearchOption.AllDirectories)
            Else
                FI = DI.GetFiles("*", SearchOption.TopDirectoryOnly)
            End If

            For Each fil In FI
                If abort Then
                    Exit For
                End If
                iFile += 1
                iSize += fil.Length
            Next

            ' iSize is a Long, so the megabyte result is rounded to a whole number: 1,572,864
            ' bytes gives 1.5, stored as 2.
            iSize = iSize / 1024 / 1024

        Catch ex As Exception
            MsgBox("Error: " + ex.Message)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Sets layout direction, caption and colour, stops frmTop's actions, then starts the worker
    ''' for whichever mode group matches.
    ''' </summary>
    Private Sub loader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        If aLang = "Heb" Then Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        If aLang = "Eng" Then Me.RightToLeft = System.Windows.Forms.RightToLeft.No

        SetFormLang()
        frmTop.StopAllFrmTopAction()

        If ColorSelectInt <> 0 Then Me.BackColor = Color.FromArgb(ColorSelectInt)
        Application.DoEvents()

        ' The tree modes enlarge the dialog to show the top panel before starting the worker.
        If FormFocusLoader = "Tree" Or FormFocusLoader = "FamilyTree" Then
            Me.Height = 205
            TlpTop.Visible = True
            TlpTop.Top = 40


            ' DoWork sets ProgressBar1 and lblStatus from the worker thread, and turning off this
            ' check keeps those calls from throwing InvalidOperationException.
            Control.CheckForIllegalCrossThreadCalls = False
            BackgroundWorker1.WorkerSupportsCancellation = True
            BackgroundWorker1.WorkerReportsProgress = True
            BackgroundWorker1.RunWorkerAsync()
            ' The short sleep and DoEvents give the worker time to start and let the enlarged
            ' dialog paint.
            System.Threading.Thread.Sleep(100)
            Application.DoEvents()
        End If

        ' Picture display and copy modes, plus the dragged-picture check, use the same worker
        ' start as the tree modes.
        If FormFocus20PicsShow = "ShowUserPic" Or FormFocus20PicsShow = "ShowFamilyPic" Or FormFocus20PicsShow = "ShowZogPic" Or FormFocusLoader = "CopyFamilyPic" Or FormFocusLoader = "GetFielsInFolder" Or FormFocusLoader = "DragPic" Then
            Me.Height = 205
            TlpTop.Visible = True
            TlpTop.Top = 40


            Control.CheckForIllegalCrossThreadCalls = False
            BackgroundWorker1.WorkerSupportsCancellation = True
            BackgroundWorker1.WorkerReportsProgress = True
            BackgroundWorker1.RunWorkerAsync()
            System.Threading.Thread.Sleep(100)
            Application.DoEvents()
        End If

        If FormFocusAddPics = "SavefrmTopAddPicsParameters" Or FormFocusAddPics = "SavefrmEditAddPicsParameters" Or FormFocusAddPics = "SavefrmTopAddPicHomePage" Or FormFocusAddPics = "SavefrmTopAddPicDeploy" Then
            Me.Height = 205
            TlpTop.Visible = True
            TlpTop.Top = 40


            Control.CheckForIllegalCrossThreadCalls = False
            BackgroundWorker1.WorkerSupportsCancellation = True
            BackgroundWorker1.WorkerReportsProgress = True

            ' RunWorkerAsync throws on a busy worker, so a running save is asked to cancel instead
            ' of being started again.
            If BackgroundWorker1.IsBusy Then
                BackgroundWorker1.CancelAsync()
            Else
                BackgroundWorker1.RunWorkerAsync()

            End If
            System.Threading.Thread.Sleep(100)
            Application.DoEvents()
        End If
        ' No work runs in this mode, so the dialog closes at once.
        If FormFocusAddPics = "CancelfrmAddPicsParameters" Then
            CloseLoader() 'after copy media all the status is set to falese
        End If

    End Sub

    ''' <summary>
    ''' For the save modes, sets the partial-save message and switches FormFocusAddPics to a
    ''' cancelled value that the calling form can read.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        If FormFocusAddPics = "SavefrmTopAddPicsParameters" Or FormFocusAddPics = "SavefrmEditAddPicsParameters" Then

            If aLang = "Heb" Then msgStr = "חלק מהתמונות נשמרו"
            If aLang = "Eng" Then msgStr = "Some of the Pictures Save"
            FormFocusAddPics = "CancelDragPicSave"
        End If


        ' For the copy and show modes, opens the target folder so the user can see what was copied
        ' before the stop. The call waits for the started explorer process to exit.
        If FormFocus20PicsShow = "ShowUserPic" Or FormFocus20PicsShow = "ShowFamilyPic" Or FormFocus20PicsShow = "ShowZogPic" Or FormFocusLoader = "CopyFamilyPic" Then

            Dim proc As New Process
            With proc
                .StartInfo.FileName = "explorer.exe"
                .StartInfo.Arguments = ShellPath(FBPrintScreenFolder)
                .Start()
                If .HasExited = False Then .WaitForExit()
                .Close()
                .Dispose()
            End With
        End If
        ' DoWork checks CancellationPending once per picture, so the current picture finishes,
        ' while CloseLoader closes the dialog right away.
        BackgroundWorker1.CancelAsync()
        CloseLoader()
    End Sub

    ''' <summary>
    ''' Tests each mode with its own If block. The dragged-picture check returns early, and the
    ''' other blocks fall through to the message and CloseLoader at the end.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Running 1-based count of handled pictures, used for the progress bar, the status text
        ' and the unique names in the save loop.
        Dim cachepicCount As Integer
        Dim i As Integer

        Dim PicSizeDimension As Integer
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)

        ' Checks PicCountDragPicLoaderCheck paths from PicStr. It drops invalid or oversized
        ' files, marks orientation and a default picture for slot iCntlLoader, then appends each
        ' accepted path to the DragPicUser arrays.
        If FormFocusLoader = "DragPic" Then

            Dim urlPic As String
            Dim f As System.IO.FileInfo

            cachepicCount = 0


            ProgressBar1.Value = 0
            ProgressBar1.Maximum = PicCountDragPicLoaderCheck


            For i = 0 To PicCountDragPicLoaderCheck - 1

                cachepicCount += 1


                ProgressBar1.Value = cachepicCount

                ' DragPicCount is the divisor for the percentage, so progress, cancellation and
                ' status run only when it is non-zero.
                If varaiables.DragPicCount <> 0 Then
                    worker.ReportProgress(((100 * i) / varaiables.DragPicCount), "Running..." + i.ToString())
                    If worker.CancellationPending Then
                        worker.ReportProgress(((100 * i) / varaiables.DragPicCount), "Cancelling...")
                        Exit For
                    End If

                    If varaiables.aLang = "Heb" Then lblStatus.Text = "בודק תמונה " & cachepicCount & " מתוך " & varaiables.PicCountDragPicLoaderCheck
                    If varaiables.aLang = "Eng" Then lblStatus.Text = "Checking Picture " & cachepicCount & " out of " & varaiables.PicCountDragPicLoaderCheck
                End If

                ' A rejected file adds to picFileError and lowers PicCountDragPic, and
                ' picFileError then shifts the row index used below.
                If varaiables.IsValidImage(PicStr(i)) = True Then
                    f = My.Computer.FileSystem.GetFileInfo(PicStr(i))
                    ' Size in kilobytes: 7,340,032 bytes gives 7168, which is over 6000, so the
                    ' file is counted as failed and skipped.
                    urlPic = f.Length / 1024
                    If urlPic > 6000 Then
                        picFileError += 1
                        varaiables.PicCountDragPic -= 1
                        Continue For
                    End If
                Else
                    picFileError += 1
                    varaiables.PicCountDragPic -= 1
                    Continue For
                End If

                ' Slots 23 and 24, used by the save loop for couple and family, skip the
                ' orientation and default marking.
                If varaiables.iCntlLoader < 23 Then

                    ' Once a portrait has been found, later pictures skip this block, and their
                    ' PicSize and Picdef entries are not set here.
                    If varaiables.HsizeFound = False Then
                        ' A portrait (width less than height) becomes the default "1" unless an
                        ' earlier call already set one. Its path then goes through findIfPicExist,
                        ' and the result is kept for display.
                        If Image.FromFile(PicStr(i)).Width < Image.FromFile(PicStr(i)).Height Then
                            varaiables.PicSize(i) = "H"

                            If varaiables.defPicIsSet = True Then
                                varaiables.Picdef(i) = "0"
                            Else
                                varaiables.defPicIsSet = True
                                varaiables.Picdef(i) = "1"
                            End If
                            varaiables.findIfPicExistStr = varaiables.PicStr(i)
                            varaiables.findIfPicExist()
                            varaiables.findIfPicExistStrShowInArrPic = varaiables.findIfPicExistStr

                            varaiables.HsizeFound = True
                        Else
                            varaiables.PicSize(i) = "L"
                            varaiables.Picdef(i) = "0"
                            ' On a landscape picture at the last counted index, with no default
                            ' set yet, PicStr(0) is passed to findIfPicExist instead.
                            If i >= varaiables.PicCountDragPic - 1 Then
                                If varaiables.defPicIsSet = False Then
                                    varaiables.findIfPicExistStr = varaiables.PicStr(0)
                                    varaiables.findIfPicExist()
                                    varaiables.findIfPicExistStrShowInArrPic = varaiables.findIfPicExistStr
                                End If
                            End If
                        End If
                    End If
                End If

                ' Row = pictures already in the slot + loop index + 1 − failures. With 2 already
                ' stored, i = 3 and one earlier rejection, the row is 2 + 3 + 1 − 1 = 5.
                PicSizeDimension = varaiables.DragPicUserCount(varaiables.iCntlLoader) + i + 1 - varaiables.picFileError


                varaiables.DragPicUserStr(varaiables.iCntlLoader, PicSizeDimension) = varaiables.PicStr(i)
                varaiables.DragPicUserSize(varaiables.iCntlLoader, PicSizeDimension) = varaiables.PicSize(i)
                varaiables.DragPicUserdef(varaiables.iCntlLoader, PicSizeDimension) = varaiables.Picdef(i)

            Next

            ' If no portrait turned up, the path at the last counted index is the one looked up.
            If varaiables.HsizeFound = False And varaiables.PicCountDragPic > 0 Then
                varaiables.findIfPicExistStr = varaiables.PicStr(varaiables.PicCountDragPic - 1)
                varaiables.findIfPicExist()
                varaiables.findIfPicExistStrShowInArrPic = varaiables.findIfPicExistStr
            End If

            ' Zeroing the check count means a later run does not recheck these files. Exit Sub
            ' skips the summary message below.
            varaiables.PicCountDragPicLoaderCheck = 0
            CloseLoader()
            Me.Close()

            Exit Sub
        End If

        If FormFocusLoader = "Tree" Then
        End If

        ' This job makes no cancellation checks, so the cancel button is hidden. LoadFamilyPics
        ' fills PsloadUserPics, and PPExportFamily uses it to build the slide.
        If FormFocusLoader = "FamilyTree" Then

            If varaiables.aLang = "Heb" Then lblStatus.Text = "מציג את המשפחה הנוכחית על פני מצגת"
            If varaiables.aLang = "Eng" Then lblStatus.Text = "Loading the Current Family on Power Point"
            BtnCancel.Visible = False
            ProgressBar1.Maximum = 3
            ProgressBar1.Value = 1
            LoadFamilyPics()
            Application.DoEvents()
            ProgressBar1.Value = 2
            PPExportFamily()
            ProgressBar1.Value = 3
        End If

        ' Each GetFolderSize call overwrites iFile and iSize, so their values are copied out
        ' before the next folder is measured.
        If FormFocusLoader = "GetFielsInFolder" Then

            If varaiables.aLang = "Heb" Then lblStatus.Text = " בודק גודל ספריות ...אנא המתן..."
            If varaiables.aLang = "Eng" Then lblStatus.Text = "Checking Folders Size ...Please Wait ..."
            BtnCancel.Visible = False

            ProgressBar1.Maximum = 6


            ProgressBar1.Value = 2
            GetFolderSize(FBPicFolderLocation, True)
            varaiables.iFilePic = iFile
            varaiables.iSizePic = iSize

            ProgressBar1.Value = 3
            GetFolderSize(FBVidFolderLocation, True)
            varaiables.iFileVid = iFile
            varaiables.iSizeVid = iSize


            ProgressBar1.Value = 4
            GetFolderSize(FBMp3FolderLocation, True)
            varaiables.iFileMp3 = iFile
            varaiables.iSizeMp3 = iSize

            ProgressBar1.Value = 5
        End If

        ' Walks slots 1 to 24 and rows 1 to DragPicUserCount(i) in each. Each picture gets a name
        ' and a target, is resized and saved, and is optionally backed up.
        If FormFocusAddPics = "SavefrmTopAddPicsParameters" Or FormFocusAddPics = "SavefrmEditAddPicsParameters" Then

            If varaiables.DragPicCount > 0 Then
                ProgressBar1.Maximum = varaiables.DragPicCount

                For i = 1 To 24
                    If varaiables.DragPicUserCount(i) > 0 Then
                        For j = 1 To varaiables.DragPicUserCount(i)
                            ' All three targets are cleared per picture, so only the one set below
                            ' for this slot reaches the save.
                            p_StrPicToUser = Nothing
                            p_StrPicToZog = Nothing
                            p_StrPicToFam = Nothing
                            cachepicCount += 1
                            ProgressBar1.Value = cachepicCount

                            If varaiables.DragPicCount <> 0 Then
                                ' The percentage is computed from the slot index i, and
                                ' ProgressChanged does nothing with it.
                                worker.ReportProgress(((100 * i) / varaiables.DragPicCount), "Running..." + i.ToString())
                                If worker.CancellationPending Then
                                    worker.ReportProgress(((100 * i) / varaiables.DragPicCount), "Cancelling...")
                                    Exit For
                                End If

                                If varaiables.aLang = "Heb" Then lblStatus.Text = "מעתיק תמונה " & cachepicCount & " מתוך " & varaiables.DragPicCount
                                If varaiables.aLang = "Eng" Then lblStatus.Text = "Copying Picture " & cachepicCount & " out of " & varaiables.DragPicCount
                            End If

                            p_StrPicFullPath = varaiables.DragPicUserStr(i, j)
                            ' A row without a path jumps to 1111, the end of the inner loop body,
                            ' so the next row is tried.
                            If p_StrPicFullPath = "" Then GoTo 1111
                            p_StrPicSize = varaiables.DragPicUserSize(i, j)
                            If varaiables.DragPicUserdef(i, j) = "1" Then
                                p_StrPicDef = "1"
                            Else
                                p_StrPicDef = "0"
                            End If

                            Dim OurFileInfo As System.IO.FileInfo
                            OurFileInfo = My.Computer.FileSystem.GetFileInfo(p_StrPicFullPath)
                            Dim picRealName As String = OurFileInfo.Name

                            Dim PicSetName As String

                            ' A name set for the whole batch replaces each file's own name.
                            If p_StrPicNameSetAll = "" Then
                                PicSetName = picRealName
                            Else
                                PicSetName = p_StrPicNameSetAll
                            End If

                            ' Format: prefix, day, month, four-digit year, hour with no leading
                            ' zero, minutes, seconds, AM/PM marker, the running count, then the
                            ' name. The count keeps names apart within the same second.
                            p_StrPicName = "FB-" & Format(Now, "ddMMyyyy-hmmsstt") & "-" & cachepicCount & "-" & PicSetName


                            p_StrPicRealName = picRealName

                            ' Slots 1 to 22 save to that person's id, slot 23 to the family id as
                            ' a couple picture, and slot 24 to the family id as a family picture.
                            If i < 23 Then
                                p_StrPicToUser = varaiables.m_StrUsersId(i)
                            End If
                            If i = 23 Then
                                p_StrPicToZog = varaiables.m_StrFamId
                            End If
                            If i = 24 Then
                                p_StrPicToFam = varaiables.m_StrFamId
                            End If

                            ' SaveDragedPic runs only if p_StrPicFullPath is still set after
                            ' ResizeAndSavePic; otherwise the picture counts as failed.
                            varaiables.ResizeAndSavePic()
                            If p_StrPicFullPath <> "" Then
                                varaiables.SaveDragedPic()
                            Else
                                picFileError += 1
                            End If

                            ' The backup copy goes to FBPicturesCopy under the generated name and
                            ' is skipped if that file already exists. The copy-original job reads
                            ' from the same folder.
                            If varaiables.CopyPicBackuptmp = "True" Then
                                Dim string1 As String
                                string1 = varaiables.AppPath & "\" & "FBPicturesCopy" & "\" & p_StrPicName
                                If System.IO.File.Exists(string1) = False And p_StrPicFullPath <> "" Then
                                    System.IO.File.Copy(p_StrPicFullPath, string1)
                                End If
                            End If
1111:
                        Next
                    End If
                Next

            End If

            ' The per-run backup flag goes back to the saved setting once the batch ends.
            varaiables.CopyPicBackuptmp = varaiables.CopyPicBackup
        End If

        ' A single start-page or deploy picture. An empty source path jumps to 1113 and skips
        ' ResizeAndSavePic.
        If FormFocusAddPics = "SavefrmTopAddPicHomePage" Or FormFocusAddPics = "SavefrmTopAddPicDeploy" Then

            cachepicCount = 1
            ProgressBar1.Maximum = cachepicCount
            ProgressBar1.Value = cachepicCount

            If varaiables.aLang = "Heb" Then lblStatus.Text = "מעתיק תמונת כניסה לתוכנה"
            If varaiables.aLang = "Eng" Then lblStatus.Text = "Copying Picture for Start Page"


            If FormFocusAddPics = "SavefrmTopAddPicHomePage" Then

                p_StrPicFullPath = picStart
                If picStart = "" Then GoTo 1113
                Dim OurFileInfo As System.IO.FileInfo
                OurFileInfo = My.Computer.FileSystem.GetFileInfo(p_StrPicFullPath)
                Dim picRealName As String = OurFileInfo.Name
                p_StrPicName = "FB-HomePage-" & picRealName
            End If

            If FormFocusAddPics = "SavefrmTopAddPicDeploy" Then
                p_StrPicFullPath = picStartDeploy
                If picStartDeploy = "" Then GoTo 1113
                Dim OurFileInfo As System.IO.FileInfo
                OurFileInfo = My.Computer.FileSystem.GetFileInfo(p_StrPicFullPath)
                Dim picRealName As String = OurFileInfo.Name
                p_StrPicName = "FB-DeployHomePage-" & picRealName
            End If

            varaiables.ResizeAndSavePic()

        End If
1113:
        ' Builds a timestamped folder under FBPrintScreen named after famUserStr20Pics. It copies
        ' each UserPicNameCopy entry there from the picture folder or from the backup folder, then
        ' opens the folder.
        If FormFocus20PicsShow = "ShowUserPic" Or FormFocus20PicsShow = "ShowFamilyPic" Or FormFocus20PicsShow = "ShowZogPic" Or FormFocusLoader = "CopyFamilyPic" Or FormFocusLoader = "CopyFamilyPicOriginal" Then

            ' The loop enumerates the original string while the variable is replaced, so every
            ' character is checked: "A/B;C" becomes "ABC".
            For Each c As Char In famUserStr20Pics

                If (c = "<" OrElse c = ">" OrElse c = ":" OrElse c = """" OrElse c = "'" OrElse c = "/" OrElse c = "\" OrElse c = "|" OrElse c = "?" OrElse c = "*" OrElse c = ";" OrElse c = "&") Then
                    famUserStr20Pics = famUserStr20Pics.Replace(c, String.Empty)

                End If
            Next
            FBPrintScreenFolder = appPath & "\FBPrintScreen\FB-" & Format(Now, "ddMMyyyy") & "-" & Format(Now, "hhmmss") & "-" & famUserStr20Pics

            If Not System.IO.Directory.Exists(FBPrintScreenFolder) Then
                System.IO.Directory.CreateDirectory(FBPrintScreenFolder)
            End If
            ProgressBar1.Maximum = varaiables.DragPicCount

            For j = 1 To varaiables.DragPicCount
                cachepicCount += 1

                ProgressBar1.Value = cachepicCount


                worker.ReportProgress(((100 * i) / varaiables.DragPicCount), "Running..." + i.ToString())
                If worker.CancellationPending Then
                    worker.ReportProgress(((100 * i) / varaiables.DragPicCount), "Cancelling...")
                    Exit For
                End If

                If varaiables.aLang = "Heb" Then lblStatus.Text = "מעתיק תמונה " & cachepicCount & " מתוך " & varaiables.DragPicCount
                If varaiables.aLang = "Eng" Then lblStatus.Text = "Copying Picture " & cachepicCount & " out of " & varaiables.DragPicCount

                Dim PicNameForCopy As String

                ' Each copied file is prefixed with the current time, and a file that already
                ' exists at the target is left alone.
                PicNameForCopy = "FB-" & Format(Now, "ddMMyyyy") & "-" & Format(Now, "hhmmss") & "-" & UserPicNameCopy(j)
                ' A runtime error in the rest of the body jumps to 1114, the end of the loop, so
                ' the next picture is tried.
                On Error GoTo 1114

                Dim sPath As String
                sPath = FBPrintScreenFolder & "\" & PicNameForCopy
                If System.IO.File.Exists(sPath) = True Then

                Else
                    ' CopyFamilyPic copies from the main picture folder and skips missing sources
                    ' without counting them. In the show modes neither copy branch runs, and each
                    ' picture is added to picFileError.
                    If FormFocusLoader = "CopyFamilyPic" Then

                        Dim fullPath As String
                        fullPath = FBPicFolderLocation & "\" & UserPicNameCopy(j)

                        If System.IO.File.Exists(fullPath) Then
                            My.Computer.FileSystem.CopyFile(fullPath, sPath)
                        End If

                    ElseIf FormFocusLoader <> "CopyFamilyPicOriginal" Then
                        picFileError += 1
                    End If
                    ' CopyFamilyPicOriginal reads from the FBPicturesCopy backup folder, and a
                    ' missing backup counts as an error.
                    If FormFocusLoader = "CopyFamilyPicOriginal" Then
                        Dim tmpCopyFolder As String
                        tmpCopyFolder = appPath & "\FBPicturesCopy"
                        Dim fullPath As String
                        fullPath = tmpCopyFolder & "\" & UserPicNameCopy(j)
                        If System.IO.File.Exists(fullPath) Then
                            My.Computer.FileSystem.CopyFile(fullPath, sPath)
                        Else
                            picFileError += 1
                        End If
                    End If
                End If
1114:
            Next
            Application.DoEvents()
            Dim proc As New Process
            With proc
                .StartInfo.FileName = "explorer.exe"
                .StartInfo.Arguments = ShellPath(FBPrintScreenFolder)
                .Start()
                If .HasExited = False Then .WaitForExit()
                .Close()
                .Dispose()
            End With
            ' The copy list is used up, so the next copy or add counts from 0 again.
            varaiables.DragPicCount = 0


        End If

        ' The cancelled-parameters mode keeps msgStr as it was; every other mode gets a summary
        ' built from picFileError.
        If FormFocusAddPics = "CancelfrmAddPicsParameters" Then 'after copy media all the status is set to falese
        Else
            If picFileError > 0 Then

                If varaiables.aLang = "Heb" Then msgStr = picFileError & " תמונות לא נשמרו"
                If varaiables.aLang = "Eng" Then msgStr = "Could not Save " & picFileError & "Pictures"

            Else
                If varaiables.aLang = "Heb" Then msgStr = "כל התמונות נשמרו"
                If varaiables.aLang = "Eng" Then msgStr = "All the Pictures Saved"


            End If
        End If
        CloseLoader()


    End Sub


    ''' <summary>
    ''' CloseR stops loader_Disposed from running this again. Resetting FormFocusLoader, the
    ''' start-picture modes of FormFocusAddPics and picFileError lets the next run start clean, and
    ''' the row positions in the drag loop rely on picFileError being 0.
    ''' </summary>
    Private Sub CloseLoader()
        CloseR = True
        FormFocusLoader = "None"
        If FormFocusAddPics = "SavefrmTopAddPicHomePage" Or FormFocusAddPics = "SavefrmTopAddPicDeploy" Then FormFocusAddPics = "None"
        picFileError = 0
        Me.Close()
    End Sub
    ''' <summary>
    ''' For slots 1 to pp_StrCFamNum and then 21 and 22, stores one path in PsloadUserPics(i, 0). It
    ''' takes a tbl_pic row for that person with column 7 equal to 1 first, then any row for the
    ''' person, then FBEmpty.jpg.
    ''' </summary>
    Private Sub LoadFamilyPics()
        Dim j As Integer
        Dim i As Integer
        Dim tempRows As Integer
        Dim lastFam As Integer

        ' Column 0, the one this method writes, is not cleared here, so slots outside the passes
        ' keep their earlier values.
        For i = 1 To 70
            For j = 1 To 24
                varaiables.PsloadUserPics(i, j) = ""
            Next
        Next

        lastFam = varaiables.pp_StrCFamNum
no_cahcePs:

        For i = 1 To lastFam
            ' An empty slot (id 0, such as a single parent's missing partner) would match the family
            ' and couple pictures, whose userid is 0, so it goes straight to the placeholder.
            If varaiables.m_StrUsersId(i) = 0 Then GoTo no_pic
            If varaiables.con.State = ConnectionState.Closed Then varaiables.con.Open()

            ' The whole tbl_pic table is loaded again for each person and scanned in memory,
            ' matching column 5 against the person id.
            varaiables.ds.Clear()
            varaiables.sql = "SELECT * FROM tbl_pic"

            varaiables.da = New OleDb.OleDbDataAdapter(varaiables.sql, varaiables.con)
            varaiables.da.Fill(varaiables.ds, "pictures")

            varaiables.MaxRows = varaiables.ds.Tables("pictures").Rows.Count
            For tempRows = 0 To varaiables.MaxRows - 1
                If varaiables.ds.Tables("pictures").Rows(tempRows).Item(5) = varaiables.m_StrUsersId(i) And varaiables.ds.Tables("pictures").Rows(tempRows).Item(7) = 1 Then

                    varaiables.PsloadUserPics(i, 0) = varaiables.FBPicFolderLocation & "\" & varaiables.ds.Tables("pictures").Rows(tempRows).Item(1)

                    GoTo 99999
                End If
            Next

            ' No preferred row matched, so the table is loaded again and the first row for the
            ' person is taken.
            If varaiables.con.State = ConnectionState.Open Then varaiables.con.Close()


            If varaiables.con.State = ConnectionState.Closed Then varaiables.con.Open()

            varaiables.ds.Clear()
            varaiables.sql = "SELECT * FROM tbl_pic"

            varaiables.da = New OleDb.OleDbDataAdapter(varaiables.sql, varaiables.con)
            varaiables.da.Fill(varaiables.ds, "pictures")

            varaiables.MaxRows = varaiables.ds.Tables("pictures").Rows.Count
            For tempRows = 0 To varaiables.MaxRows - 1
                If varaiables.ds.Tables("pictures").Rows(tempRows).Item(5) = varaiables.m_StrUsersId(i) Then

                    varaiables.PsloadUserPics(i, 0) = varaiables.FBPicFolderLocation & "\" & varaiables.ds.Tables("pictures").Rows(tempRows).Item(1)

                    GoTo 99999
                End If
            Next

            If varaiables.con.State = ConnectionState.Open Then varaiables.con.Close()
no_pic:
            varaiables.PsloadUserPics(i, 0) = varaiables.FBPicFolderLocation & "\" & "FBEmpty.jpg"

99999:
        Next

        ' After the loop i is lastFam + 1. A family of 5 leaves i = 6, so a second pass runs over
        ' slots 1 to 22 to fill slots 21 and 22, and then i = 23 ends it.
        If i <= 21 Then
            lastFam = 22
            GoTo no_cahcePs
        End If

    End Sub
    ''' <summary>
    ''' Starts the presentation application through late binding and adds a slide with layout 12. It
    ''' places the family pictures in rows and slots 21 and 22 larger underneath, with each height
    ''' 1.3 times its width.
    ''' </summary>
    Private Sub PPExportFamily()
        Application.DoEvents()
        Dim objPP As Object
        objPP = CreateObject("PowerPoint.Application")
        objPP.Visible = True

        Dim objPres As Object
        Dim objSlide As Object

        objPres = objPP.Presentations.Add(True)
        objSlide = objPres.Slides.Add(objPres.Slides.Count + 1, 12)

        Application.DoEvents()
        Dim leftForPic As Integer
        Dim heigthForPic As Integer
        Dim pp_StrFamNumr2 As Integer
        Dim pp_StrFamNumr1 As Integer
        Dim PicTopAsc As Integer

        ' Up to 10 people fit in one row, sized as if there were at least 4. For 5 people the
        ' width is (720 − 10 × 6) / 5 = 132, and for 2 it is (720 − 50) / 4, stored as 168.
        If varaiables.pp_StrCFamNum <= 10 Then
            heigthForPic = 10
            If varaiables.pp_StrCFamNum <= 4 Then
                pp_StrFamNumr1 = 4
            Else
                pp_StrFamNumr1 = varaiables.pp_StrCFamNum
            End If

            leftForPic = (720 - (heigthForPic * (pp_StrFamNumr1 + 1))) / pp_StrFamNumr1


            For i = 1 To varaiables.pp_StrCFamNum

                If varaiables.PsloadUserPics(i, 0) = "" Then varaiables.PsloadUserPics(i, 0) = varaiables.FBPicFolderLocation & "\" & "FBEmpty.jpg"

                ' One to three people are centred at top 20. With two at width 168, the lefts are
                ' 355 − 178 = 177 and 355 + 10 = 365.
                If varaiables.pp_StrCFamNum = 1 Then objSlide.Shapes.AddPicture(varaiables.PsloadUserPics(i, 0), False, True, (720 - heigthForPic) / 2 - leftForPic / 2, 20, leftForPic, leftForPic * 1.3)
                If varaiables.pp_StrCFamNum = 2 Then
                    If i = 1 Then
                        objSlide.Shapes.AddPicture(varaiables.PsloadUserPics(i, 0), False, True, (720 - heigthForPic) / 2 - (leftForPic + heigthForPic), 20, leftForPic, leftForPic * 1.3)
                    End If
                    If i = 2 Then
                        objSlide.Shapes.AddPicture(varaiables.PsloadUserPics(i, 0), False, True, (720 - heigthForPic) / 2 + heigthForPic, 20, leftForPic, leftForPic * 1.3)
                    End If



                End If
                If varaiables.pp_StrCFamNum = 3 Then
                    If i = 1 Then
                        objSlide.Shapes.AddPicture(varaiables.PsloadUserPics(i, 0), False, True, ((720 - heigthForPic) / 2) - (1.5 * (leftForPic + heigthForPic)), 20, leftForPic, leftForPic * 1.3)
                    End If
                    If i = 2 Then
                        objSlide.Shapes.AddPicture(varaiables.PsloadUserPics(i, 0), False, True, ((720 - heigthForPic) / 2) - (0.5 * (leftForPic + heigthForPic)), 20, leftForPic, leftForPic * 1.3)
                    End If
                    If i = 3 Then
                        objSlide.Shapes.AddPicture(varaiables.PsloadUserPics(i, 0), False, True, ((720 - heigthForPic) / 2) + (0.5 * (leftForPic + heigthForPic)), 20, leftForPic, leftForPic * 1.3)
                    End If


                End If


                ' From here to the end of the method, a picture that fails to load is skipped and
                ' placement continues.
                On Error Resume Next
                If varaiables.pp_StrCFamNum > 3 Then
                    ' More than three people run from the right edge leftward: at width 132,
                    ' person 1 sits at 720 − 142 = 578 and person 5 at 10.
                    objSlide.Shapes.AddPicture(varaiables.PsloadUserPics(i, 0), False, True, 720 - ((leftForPic + heigthForPic) * i), 40, leftForPic, leftForPic * 1.3)

                End If



            Next
            ' Slots 21 and 22 are widened to at least 200 at top 270: slot 22 at 360 − 200 − 10 =
            ' 150, left of centre, and slot 21 at 370.
            For i = 21 To 22
                If leftForPic < 200 Then
                    leftForPic = 200
                    PicTopAsc = 270
                End If
                If varaiables.PsloadUserPics(i, 0) = "" Then varaiables.PsloadUserPics(i, 0) = varaiables.FBPicFolderLocation & "\" & "FBEmpty.jpg"
                If i = 22 Then
                    objSlide.Shapes.AddPicture(varaiables.PsloadUserPics(i, 0), False, True, (360 - leftForPic) - heigthForPic, PicTopAsc, leftForPic, leftForPic * 1.3)
                End If
                If i = 21 Then
                    objSlide.Shapes.AddPicture(varaiables.PsloadUserPics(i, 0), False, True, 360 + heigthForPic, PicTopAsc, leftForPic, leftForPic * 1.3)
                End If

            Next
        End If

        ' More than 10 people use two rows, Int(n / 2) at top 30 and the rest at top 140. For 13
        ' that is 6 and 7, with widths (720 − 70) / 6, stored as 108, and (720 − 80) / 7, stored
        ' as 91.
        If varaiables.pp_StrCFamNum > 10 Then

            Dim pp_StrFamNum1 As Integer

            pp_StrFamNum1 = Int(varaiables.pp_StrCFamNum / 2)

            pp_StrFamNumr2 = varaiables.pp_StrCFamNum - pp_StrFamNum1

            heigthForPic = 10

            leftForPic = (720 - (heigthForPic * (pp_StrFamNum1 + 1))) / pp_StrFamNum1


            For i = 1 To pp_StrFamNum1

                If varaiables.PsloadUserPics(i, 0) = "" Then varaiables.PsloadUserPics(i, 0) = varaiables.FBPicFolderLocation & "\" & "FBEmpty.jpg"

                objSlide.Shapes.AddPicture(varaiables.PsloadUserPics(i, 0), False, True, 720 - (heigthForPic / 2) - ((leftForPic + heigthForPic) * i), 30, leftForPic, leftForPic * 1.3)

            Next

            leftForPic = (720 - (heigthForPic * (pp_StrFamNumr2 + 1))) / pp_StrFamNumr2

            For i = pp_StrFamNum1 + 1 To varaiables.pp_StrCFamNum

                If varaiables.PsloadUserPics(i, 0) = "" Then varaiables.PsloadUserPics(i, 0) = varaiables.FBPicFolderLocation & "\" & "FBEmpty.jpg"
                objSlide.Shapes.AddPicture(varaiables.PsloadUserPics(i, 0), False, True, 720 - (heigthForPic / 2) - ((leftForPic + heigthForPic) * (i - pp_StrFamNum1)), 140, leftForPic, leftForPic * 1.3)
            Next
            ' Same pair placement as the one-row case, at top 260 below the two rows.
            For i = 21 To 22
                If leftForPic < 200 Then
                    leftForPic = 200
                    PicTopAsc = 260
                End If
                If varaiables.PsloadUserPics(i, 0) = "" Then varaiables.PsloadUserPics(i, 0) = varaiables.FBPicFolderLocation & "\" & "FBEmpty.jpg"
                If i = 22 Then
                    objSlide.Shapes.AddPicture(varaiables.PsloadUserPics(i, 0), False, True, (360 - leftForPic) - heigthForPic, PicTopAsc, leftForPic, leftForPic * 1.3)
                End If
                If i = 21 Then
                    objSlide.Shapes.AddPicture(varaiables.PsloadUserPics(i, 0), False, True, 360 + heigthForPic, PicTopAsc, leftForPic, leftForPic * 1.3)
                End If

            Next
        End If

    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
    End Sub

    Private Sub PnlBtn_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlBtn.Paint
    End Sub

    ''' <summary>
    ''' Switches the cursor back from the hand shown over the cancel button by BtnCancel_MouseMove.
    ''' </summary>
    Private Sub BtnCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.MouseLeave
        Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub BtnCancel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnCancel.MouseMove
        Cursor = System.Windows.Forms.Cursors.Hand
    End Sub

    Private Sub lblStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStatus.Click

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' An error in DoWork ends the job before its CloseLoader, so it is shown and the dialog
        ' closed here.
        If e.Error IsNot Nothing Then
            MsgBox("Error: " + e.Error.Message)
            CloseLoader()
        End If
    End Sub

    ''' <summary>
    ''' The chosen colour is applied again on each paint, to both the form and the cancel button.
    ''' </summary>
    Private Sub loader_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If ColorSelectInt <> 0 Then
            Me.BackColor = Color.FromArgb(ColorSelectInt)
            BtnCancel.BackColor = Color.FromArgb(ColorSelectInt)
        End If
    End Sub

    Private Sub PnlMessageOnly_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub
End Class
