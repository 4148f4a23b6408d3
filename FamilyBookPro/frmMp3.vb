''' <summary>
''' Plays the .mp3 and .wma files of the music folder in a Windows Media Player control, in folder
''' order from a chosen start track. Loading the form stores the file names in a 1-based array and
''' loads the start track. A timer then moves to the next name once playback has stopped, wrapping
''' back to the first. frmTop drives play, pause, stop and volume, and its mute button shows only
''' while music is not playing.
''' </summary>
Public Class frmMp3
    Dim mp3File(1000) As String
    Dim mp3FileMax As Integer
    Dim mp3FileNext As Integer
    Dim mp3FileNextTemp As Integer
    Private Sub frmMp3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The folder is scanned first so that mp3FileNext already points at the start track when
        ' that track loads.
        getAudioInFolder()
        Application.DoEvents()
        ' "Non" or an empty value means no starting track is loaded, as does "play music" left off.
        If varaiables.MP3Start <> "Non" And varaiables.MP3Start <> "" And varaiables.playMusic Then
            MediaAudio.URL = varaiables.FBMp3FolderLocation & "\" & varaiables.MP3Start
        End If
        ChangeVolume()

    End Sub
    Public Sub Mp3Stop()
        MediaAudio.Ctlcontrols.stop()
        frmTop.BtnMute.Visible = True
        System.Windows.Forms.Application.DoEvents()

    End Sub

    Public Sub Mp3Pause()
        MediaAudio.Ctlcontrols.pause()
        frmTop.BtnMute.Visible = True
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Public Sub Mp3Play()
        MediaAudio.Ctlcontrols.play()
        frmTop.BtnMute.Visible = False
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Public Sub ChangeVolume()
        ' The track bar value is multiplied by ten, so a value of 5 sets the player volume to 50.
        MediaAudio.settings.volume = (frmTop.TrackBar1.Value * 10)
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Private Sub tmrMusic_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMusic.Tick
        If MediaAudio.playState = WMPLib.WMPPlayState.wmppsStopped And varaiables.playMusic Then
            frmTop.BtnMute.Visible = False
            ' Counts the ticks spent stopped; every fifth such tick loads the next track and
            ' resets the count.
            mp3FileNextTemp = mp3FileNextTemp + 1
            If mp3FileNextTemp >= 5 Then
                mp3FileNextTemp = 0
                mp3FileNext = mp3FileNext + 1
                ' Past the last file found, the list wraps to index 1, the first entry, because
                ' slot 0 is never filled.
                If mp3FileNext > mp3FileMax Then
                    mp3FileNext = 1
                End If
                MediaAudio.URL = varaiables.FBMp3FolderLocation & "\" & mp3File(mp3FileNext)
            End If
        End If
    End Sub

    Private Sub getAudioInFolder()
        Dim ffolder As New System.IO.DirectoryInfo(varaiables.FBMp3FolderLocation)
        Dim foundfiles As Integer
        For Each ffiles As System.IO.FileInfo In ffolder.GetFiles
            ' Only the sound files that frmSettings offers (*.mp3, *.wma) are played.
            If ffiles.Extension.ToLower <> ".mp3" And ffiles.Extension.ToLower <> ".wma" Then Continue For
            foundfiles = foundfiles + 1

            mp3FileMax = foundfiles
            ' When the 1001st file arrives, past the upper bound of 1000, the array grows to 2002
            ' slots and keeps the names already stored.
            If foundfiles > UBound(mp3File) Then ReDim Preserve mp3File(foundfiles * 2)
            mp3File(foundfiles) = ffiles.Name
            ' The tracks follow on from the start track.
            If ffiles.Name = varaiables.MP3Start Then mp3FileNext = foundfiles
        Next
    End Sub
End Class
