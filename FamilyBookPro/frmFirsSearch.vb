' Lets the user locate a missing FBFiles folder or FamilyBookDataBase.mdb file, chosen by
' varaiables.WhatMiss, and shows a message in Hebrew or English per varaiables.aLangTemp. A manual
' search takes a folder from a dialog. An automatic search walks every logical drive recursively
' and lists candidates in ListBox1. Picking a list entry or a folder feeds SelectedPath into
' FindPath, which checks for the database file, saves the folder to the INI file and restarts the
' application. The field stopSearch is shared by all searches and lets the Stop button end a
' running recursion.
Imports System
Imports System.IO

Public Class frmFirsSearch
    Inherits System.Windows.Forms.Form

    Private Sub BtnSearchManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Folder to check, set by the folder dialog or by the entry picked in ListBox1; FindPath reads
    ''' it.
    ''' </summary>
    Dim SelectedPath As String
    ''' <summary>
    ''' Cancellation flag read at every recursion level of FileSearch and DirSearch; BtnStop sets it
    ''' to True and each new search resets it to False.
    ''' </summary>
    Dim stopSearch As Boolean

    ''' <summary>
    ''' Folder that FindPath has confirmed, or is testing, as holding FamilyBookDataBase.mdb; this
    ''' value is written to the INI file.
    ''' </summary>
    Dim CheckPath As String

    '============================================
    '' Recursive function to search the directories.
    '============================================
    Sub FileSearch(ByVal sDir As String)
        ' The check on entry stops each recursive call once Stop has been pressed, so the whole
        ' call tree unwinds.
        If stopSearch Then
            LblSearchIn.Text = ""
            Exit Sub
        End If
        Dim d As String
        Dim f As String

        Try
            ' Files are matched only inside each subfolder of sDir, using varaiables.WhatMiss as
            ' the search pattern, and then that subfolder is searched in turn, depth first.
            For Each d In Directory.GetDirectories(sDir)
                For Each f In Directory.GetFiles(d, varaiables.WhatMiss)
                    ListBox1.Items.Add(f)
                Next
                LblSearchIn.Text = sDir
                ' Lets queued UI events run, including a BtnStop click, during this long
                ' synchronous scan on the UI thread.
                Application.DoEvents()
                If stopSearch Then
                    LblSearchIn.Text = ""
                    Exit Sub
                End If
                FileSearch(d)
            Next
        Catch excpt As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Walks the directory tree depth first and adds sDir to ListBox1 when its last path segment is
    ''' exactly "FBFiles". The comparison is case-sensitive, and the check is repeated once per
    ''' child folder of sDir.
    ''' </summary>
    Sub DirSearch(ByVal sDir As String)
        If stopSearch Then
            LblSearchIn.Text = ""
            Exit Sub
        End If
        Dim d As String
        Dim NumOfSlash As Integer
        Dim NumOfSlashTemp As Integer

        Dim CurrentPath As String
        Dim CurrentPath2 As String
        Dim WordAfterSlash As String

        Dim iK, [iS], iJ As Integer '' counters..
        Try
            For Each d In Directory.GetDirectories(sDir)  ''Each fodler in the current folder
                LblSearchIn.Text = sDir
                Application.DoEvents()
                CurrentPath = sDir
                CurrentPath2 = ""
                NumOfSlash = 0
                NumOfSlashTemp = 0
                [iS] = 0
                'Get the number of folder separators (\ on Windows) in the path.
                For iK = 1 To Len(CurrentPath)
                    If Mid(CurrentPath, iK, 1) = IO.Path.DirectorySeparatorChar Then
                        NumOfSlash = NumOfSlash + 1
                    End If
                Next

                'Get the Last word after the last backslash

                For iJ = 1 To Len(CurrentPath)
                    If Mid(CurrentPath, iJ, 1) = IO.Path.DirectorySeparatorChar Then
                        NumOfSlashTemp = NumOfSlashTemp + 1
                        If NumOfSlashTemp = NumOfSlash Then
                            ' [iS] counts the characters before the current one, so [iS] + 2 is
                            ' the first character after the last separator. In "C:\Data\FBFiles"
                            ' the second separator is at position 8, [iS] is 7, and Mid(path, 9,
                            ' 8) gives "FBFiles". For a drive root such as "C:\" the result is
                            ' empty.
                            CurrentPath2 = Mid(CurrentPath, [iS] + 2, Len(CurrentPath) - [iS])
                            If CurrentPath2 = "FBFiles" Then
                                ListBox1.Items.Add(sDir)
                                Exit For
                            End If
                            Exit For
                        End If
                    End If
                    [iS] = [iS] + 1
                Next

                'End of Get the Last word after the last backslash

                If stopSearch Then
                    LblSearchIn.Text = ""
                    Exit Sub
                End If
                DirSearch(d)
            Next
        Catch excpt As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills lblFilesMiss with the message for the missing item in the current language. If
    ''' WhatMiss or aLangTemp matches none of the cases, the label is left unchanged.
    ''' </summary>
    Private Sub LblErrorLang()
        If varaiables.WhatMiss = "FBFiles" Then
            If varaiables.aLangTemp = "Heb" Then
                lblFilesMiss.Text = "ספריית הקבצים FBFiles לא נמצאה במסלול שמצויין" + vbNewLine + varaiables.AppPath + vbNewLine + "בלעדיה התוכנה תיסגר"
            End If
            If varaiables.aLangTemp = "Eng" Then
                lblFilesMiss.Text = "FBFiles Folder was not Found in the Path Pointed" + vbNewLine + varaiables.AppPath + vbNewLine + "Without her the Application will close"
            End If
        End If

        If varaiables.WhatMiss = "FamilyBookDataBase.mdb" Then
            If varaiables.aLangTemp = "Heb" Then
                lblFilesMiss.Text = "קובץ הנתונים FamilyBookDataBase.mdb לא נמצא במסלול שצויין" + vbNewLine + varaiables.FBFileLocation + "בלעדיו התוכנה תיסגר"
            End If
            If varaiables.aLangTemp = "Eng" Then
                lblFilesMiss.Text = "FamilyBookDataBase.mdb File was not Found in the Path Pointed" + vbNewLine + varaiables.FBFileLocation + "Without him the Application will close"
            End If
        End If
    End Sub

    Private Sub BtnSearchAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' End terminates the process at once, without the normal form-closing events.
    ''' </summary>
    Private Sub BtnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        End
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBox1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Maps "HE" to Hebrew; any other text selects English.
        If ComboBox1.Text = "HE" Then
            varaiables.aLangTemp = "Heb"
        Else
            varaiables.aLangTemp = "Eng"
        End If
        SetFormLang()
        LblErrorLang()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SetLang()
        If varaiables.aLangTemp = "Heb" Then
            Me.RightToLeft = Windows.Forms.RightToLeft.Yes
            BtnSearchAuto.Text = "חיפוש אוטומטי"
            BtnSearchManual.Text = "חיפוש ידני"
            BtnEnd.Text = "סיים"
            BtnStop.Text = "עצור"
            LblWhatToDo.Text = "בחר איך לחפש"

        End If

        If varaiables.aLangTemp = "Eng" Then
            BtnSearchAuto.Text = "Auto Search"
            BtnSearchManual.Text = "Manual Search"
            BtnEnd.Text = "End"
            BtnStop.Text = "Stop"
            LblWhatToDo.Text = "Choose How to Search"
        End If
    End Sub

    ''' <summary>
    ''' The language items match the values stored in aLangTemp, so setting Text to aLangTemp
    ''' preselects the current language.
    ''' </summary>
    Private Sub frmFirsSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TlpTop.Dock = DockStyle.Fill
        SetLang()
        ComboBox1.Items.Add("Heb")
        ComboBox1.Items.Add("Eng")
        ComboBox1.Text = varaiables.aLangTemp
        LblErrorLang()

    End Sub

    ''' <summary>
    ''' Same captions as SetLang, but this one also clears lblError, so a stale message in the old
    ''' language does not remain.
    ''' </summary>
    Private Sub SetFormLang()
        If varaiables.aLangTemp = "Heb" Then
            Me.RightToLeft = Windows.Forms.RightToLeft.Yes
            BtnSearchAuto.Text = "חיפוש אוטומטי"
            BtnSearchManual.Text = "חיפוש ידני"
            BtnEnd.Text = "סיים"
            BtnStop.Text = "עצור"
            LblWhatToDo.Text = "בחר איך לחפש"

        End If

        If varaiables.aLangTemp = "Eng" Then
            BtnSearchAuto.Text = "Auto Search"
            BtnSearchManual.Text = "Manual Search"
            BtnEnd.Text = "End"
            BtnStop.Text = "Stop"
            LblWhatToDo.Text = "Choose How to Search"
        End If
        lblError.Text = ""
    End Sub

    ''' <summary>
    ''' On OK, stores the chosen folder in SelectedPath and clears stopSearch. On Cancel,
    ''' SelectedPath keeps its previous value. BtnSearchManual_Click_1 relies on the field, not on
    ''' the return value.
    ''' </summary>
    Private Function GetSelectedPath() As String
        Dim Fbd As New System.Windows.Forms.FolderBrowserDialog

        If varaiables.aLangTemp = "Heb" Then
            Fbd.Description = "חיפוש ספריית FamilyBookPro או FBFiles"
        End If
        If varaiables.aLangTemp = "Eng" Then
            Fbd.Description = "Find FamilyBookPro or FBFiles Folder"
        End If

        ' Rooting the dialog at MyComputer lets the user browse any drive.
        Fbd.RootFolder = Environment.SpecialFolder.MyComputer
        Fbd.ShowNewFolderButton = True

        If Fbd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            SelectedPath = Fbd.SelectedPath
            stopSearch = False
        Else
            stopSearch = True
        End If

        Fbd.Dispose()
        Fbd = Nothing

        Return SelectedPath
    End Function

    Private Sub frmFirsSearch_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' A stored color of 0 means no custom color, so the default control colors are kept.
        If varaiables.ColorSelectInt = 0 Then Exit Sub

        ' FromArgb with one Integer takes alpha from the high byte, so the stored value must
        ' include alpha to be opaque.
        BtnEnd.BackColor = System.Drawing.Color.FromArgb(varaiables.ColorSelectInt)
        TlpTop.BackColor = System.Drawing.Color.FromArgb(varaiables.ColorSelectInt)
        BtnSearchAuto.BackColor = System.Drawing.Color.FromArgb(varaiables.ColorSelectInt)
        BtnSearchManual.BackColor = System.Drawing.Color.FromArgb(varaiables.ColorSelectInt)
        BtnStop.BackColor = System.Drawing.Color.FromArgb(varaiables.ColorSelectInt)

    End Sub

    Private Sub BtnEnd_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEnd.Click
        End
    End Sub

    Private Sub BtnSearchManual_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearchManual.Click
        lblError.Text = ""
        GetSelectedPath()
        FindPath()

    End Sub

    ''' <summary>
    ''' Checks SelectedPath, or a database file picked in a dialog, until a folder holding
    ''' FamilyBookDataBase.mdb is found. It then saves that folder and restarts. A failed FBFiles
    ''' check jumps to ErrCheckPath, which shows an error and returns.
    ''' </summary>
    Private Sub FindPath()
        ' Resetting here means a stopSearch set by a cancelled dialog does not stop this loop.
        stopSearch = False

        Do
            If stopSearch Then
                Exit Sub
            End If

            '' Dealing with FBFiles
            If varaiables.WhatMiss = "FBFiles" Then
                Dim CurrentPath As String
                Dim CurrentFolder As String

                CurrentPath = SelectedPath
                CurrentFolder = ""

                Dim NumOfSlash As Integer
                Dim NumOfSlashTemp As Integer

                NumOfSlash = 0
                NumOfSlashTemp = 0
                Dim iK, iJ, [iS] As Integer
                [iS] = 0

                '' Get the numbers of slash in the search string
                For iK = 1 To Len(CurrentPath)
                    If Mid(CurrentPath, iK, 1) = IO.Path.DirectorySeparatorChar Then
                        NumOfSlash = NumOfSlash + 1
                    End If
                Next

                '' Get the last word after the last backslash
                For iJ = 1 To Len(CurrentPath)
                    If Mid(CurrentPath, iJ, 1) = IO.Path.DirectorySeparatorChar Then
                        NumOfSlashTemp = NumOfSlashTemp + 1
                        If NumOfSlashTemp = NumOfSlash Then
                            CurrentFolder = Mid(CurrentPath, [iS] + 2, Len(CurrentPath) - [iS])
                            Exit For
                        End If
                    End If
                    [iS] = [iS] + 1
                Next

                ' Accepts either the FBFiles folder itself or its parent. In the parent case,
                ' "\FBFiles" is appended before the database file is checked.
                If CurrentFolder = "FBFiles" Then
                    CheckPath = CurrentPath
                ElseIf IO.Directory.Exists(CurrentPath & "\FBFiles") Then
                    CheckPath = CurrentPath & "\FBFiles"
                Else
                    GoTo ErrCheckPath
                End If
                If Not IO.File.Exists(CheckPath & "\FamilyBookDataBase.mdb") Then
                    GoTo ErrCheckPath
                End If
            ElseIf varaiables.WhatMiss = "FamilyBookDataBase.mdb" Then
                ''Dealing with mdb file

                With opnfiles
                    .Filter = "DataBase Files(*.mdb)|*.mdb;"
                    .Title = "Select DataBase Files"
                    ' If the dialog is cancelled, CheckPath is unchanged, so the loop condition
                    ' decides whether the dialog opens again.
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        CheckPath = IO.Path.GetDirectoryName(.FileName)
                    End If
                End With
            End If
        Loop Until System.IO.File.Exists(CheckPath & "\FamilyBookDataBase.mdb")

        '' Writing into the INI File the Path.
        varaiables.IniPathNew = varaiables.App_Path()
        ' The file name is appended with no separator, so App_Path must already end with one for
        ' the INI file to sit in that folder.
        varaiables.IniPathNew = varaiables.IniPathNew + "FamilyBookConfig.ini"
        Dim MFDINI As IniFile = New IniFile(varaiables.IniPathNew)

        ' The INI key depends on which application is running. If lblAppStr matches neither name,
        ' nothing is written, but the restart still happens.
        If varaiables.lblAppStr = "FamilyBookPro" Then
            MFDINI.WriteValue("Default", "FBFileLocation", CheckPath)
        End If
        If varaiables.lblAppStr = "FamilyBookView" Then
            MFDINI.WriteValue("Default", "FB_ViewFileLocation", CheckPath)
        End If


        Application.Restart()
        ' Keeps control from falling through into the error label after a successful save.
        Exit Sub


' Reached only through GoTo from the FBFiles checks. The message asks the user to pick again or to
' use Auto Search.
ErrCheckPath:
        If varaiables.aLangTemp = "Heb" Then
            lblError.Text = "ספריית התוכנה לא נמצאה במסלול שציינת" + vbNewLine + _
            "תוכל להעיזר בחיפוש אוטומטי"
        End If
        If varaiables.aLangTemp = "Eng" Then
            lblError.Text = "Application folder was not found in the Path you point" + vbNewLine + _
             "You can also use Auto Search button"
        End If
    End Sub

    Private Sub BtnSearchAuto_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearchAuto.Click
        lblError.Text = ""
        BtnStop.Visible = True
        stopSearch = False
        ' Drives are searched one after another, synchronously. Since stopSearch is not reset
        ' between drives, Stop also skips the drives that remain.
        Dim drives() As String = Directory.GetLogicalDrives
        For Each drive As String In drives
            Console.WriteLine(drive)
            ' A missing database file is searched by file name; otherwise folders named FBFiles
            ' are searched.
            If varaiables.WhatMiss = "FamilyBookDataBase.mdb" Then
                FileSearch(drive)
            Else
                DirSearch(drive)
            End If
        Next

        ' The finish text uses aLang, not aLangTemp, so it follows the language stored there and
        ' not the combo selection.
        If varaiables.aLang = "Heb" Then
            LblSearchIn.Text = "סיום!!!"
        End If
        If varaiables.aLang = "Eng" Then
            LblSearchIn.Text = "Done!!!"
        End If

    End Sub


    Private Sub BtnStop_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStop.Click
        ' Checked by the recursive searches after their next DoEvents call, which then unwind
        ' without adding more results.
        stopSearch = True
        BtnStop.Visible = False

    End Sub

    Private Sub ListBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' The selected entry becomes the folder to check. For FBFiles results this is the parent
        ' folder that DirSearch listed.
        SelectedPath = ListBox1.Text
        FindPath()

    End Sub

    Private Sub lblFilesMiss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFilesMiss.Click

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Copies "Heb" or "Eng" straight from the combo items into aLangTemp, then refreshes the
        ' message and the captions.
        varaiables.aLangTemp = ComboBox1.Text
        LblErrorLang()
        SetFormLang()
    End Sub

    Private Sub lblError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblError.Click

    End Sub
End Class
