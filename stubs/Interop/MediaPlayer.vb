' Stand-in for Windows Media Player's ActiveX control (AxWMPLib/WMPLib), which needs COM and
' Windows. It plays nothing: it keeps the URL, position, play state, volume and mute, lets the
' position run on while "playing", and raises PlayStateChange/PositionChange as a player would.
Namespace WMPLib
    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsMediaEnded = 8
        wmppsReady = 10
    End Enum
End Namespace

Namespace AxWMPLib
    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer
        Public Sub New(ByVal state As Integer)
            newState = state
        End Sub
    End Class

    Public Class _WMPOCXEvents_PositionChangeEvent
        Public oldPosition As Double
        Public newPosition As Double
        Public Sub New(ByVal oldPos As Double, ByVal newPos As Double)
            oldPosition = oldPos
            newPosition = newPos
        End Sub
    End Class

    Public Class AxWindowsMediaPlayer
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event PlayStateChange(ByVal sender As Object, ByVal e As _WMPOCXEvents_PlayStateChangeEvent)
        Public Event PositionChange(ByVal sender As Object, ByVal e As _WMPOCXEvents_PositionChangeEvent)

        Public ReadOnly Ctlcontrols As PlayerControls
        Public ReadOnly settings As New PlayerSettings
        Public stretchToFit As Boolean
        Public OcxState As System.Windows.Forms.AxHost.State
        Private mUrl As String = ""
        Private mState As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsUndefined

        Public Sub New()
            Ctlcontrols = New PlayerControls(Me)
        End Sub

        Public Property URL() As String
            Get
                Return mUrl
            End Get
            Set(ByVal value As String)
                mUrl = value
                Ctlcontrols.stop()
                ' A player starts a new URL by itself.
                If value <> "" And settings.autoStart Then Ctlcontrols.play()
            End Set
        End Property

        Public ReadOnly Property playState() As WMPLib.WMPPlayState
            Get
                Return mState
            End Get
        End Property

        ''' <summary>
        ''' Only the final state is raised, at once; Windows Media Player passes through
        ''' intermediate states such as transitioning and buffering on its way to playing.
        ''' </summary>
        Friend Sub SetState(ByVal state As WMPLib.WMPPlayState)
            If state = mState Then Return
            mState = state
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(state))
        End Sub

        Friend Sub MovedTo(ByVal oldPos As Double, ByVal newPos As Double)
            RaiseEvent PositionChange(Me, New _WMPOCXEvents_PositionChangeEvent(oldPos, newPos))
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PlayerSettings
        Public mute As Boolean
        Public volume As Integer = 50
        Public autoStart As Boolean = True
    End Class

    Public Class PlayerMedia
        Public duration As Double
    End Class

    Public Class PlayerControls
        Private ReadOnly player As AxWindowsMediaPlayer
        ''' <summary>
        ''' The duration stays 0 here because no media is read, while the player reports the item's
        ''' real length.
        ''' </summary>
        Public currentItem As New PlayerMedia
        Private position As Double
        Private startedAt As DateTime

        Friend Sub New(ByVal owner As AxWindowsMediaPlayer)
            player = owner
        End Sub

        Public Property currentPosition() As Double
            Get
                If player.playState = WMPLib.WMPPlayState.wmppsPlaying Then
                    ' The position grows without limit, and wmppsMediaEnded is never raised,
                    ' unlike the player, which stops at the end of the media.
                    Return position + (DateTime.Now - startedAt).TotalSeconds
                End If
                Return position
            End Get
            Set(ByVal value As Double)
                Dim old As Double = currentPosition
                position = value
                startedAt = DateTime.Now
                player.MovedTo(old, value)
            End Set
        End Property

        Public Sub play()
            If player.URL = "" Then Return
            startedAt = DateTime.Now
            player.SetState(WMPLib.WMPPlayState.wmppsPlaying)
        End Sub

        Public Sub pause()
            position = currentPosition
            player.SetState(WMPLib.WMPPlayState.wmppsPaused)
        End Sub

        Public Sub [stop]()
            position = 0
            player.SetState(WMPLib.WMPPlayState.wmppsStopped)
        End Sub
    End Class
End Namespace
