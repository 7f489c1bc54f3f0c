' Stand-in for the Windows Media Player ActiveX control (AxWMPLib and WMPLib), a renderer that
' needs COM. It plays nothing: it keeps the player's state and clock, raises PlayStateChange, and
' reads the length of RIFF/WAVE media, with only the members that the program calls.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace WMPLib
    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
    End Enum

    Public Class WMPSettings
        Public autoStart As Boolean = True
        Public mute As Boolean = False
    End Class

    Public Class WMPMedia
        Friend durationValue As Double

        Public ReadOnly Property duration As Double
            Get
                Return durationValue
            End Get
        End Property

        Public ReadOnly Property durationString As String
            Get
                Return WMPControls.AsClock(durationValue)
            End Get
        End Property
    End Class

    Public Class WMPControls
        Private ReadOnly player As AxWMPLib.AxWindowsMediaPlayer
        Private basePosition As Double
        Private startedAt As DateTime

        Friend Sub New(ByVal owner As AxWMPLib.AxWindowsMediaPlayer)
            player = owner
        End Sub

        Friend Shared Function AsClock(ByVal seconds As Double) As String
            Dim whole As Integer = CInt(Math.Floor(seconds))
            Return String.Format("{0:00}:{1:00}", whole \ 60, whole Mod 60)
        End Function

        Public Property currentPosition As Double
            Get
                If player.playState <> WMPPlayState.wmppsPlaying Then Return basePosition
                Dim now As Double = basePosition + (DateTime.Now - startedAt).TotalSeconds
                ' While playing, the clock stops at the media length, or at the base position when
                ' the length is 0. The state stays playing, whereas the real player ends the media
                ' and leaves the playing state.
                Return Math.Min(now, Math.Max(basePosition, player.currentMedia.duration))
            End Get
            Set(ByVal value As Double)
                basePosition = value
                startedAt = DateTime.Now
            End Set
        End Property

        Public ReadOnly Property currentPositionString As String
            Get
                Return AsClock(currentPosition)
            End Get
        End Property

        Public Sub play()
            If player.playState = WMPPlayState.wmppsPlaying Then Return
            startedAt = DateTime.Now
            player.ChangeState(WMPPlayState.wmppsPlaying)
        End Sub

        Public Sub pause()
            If player.playState <> WMPPlayState.wmppsPlaying Then Return
            basePosition = currentPosition
            player.ChangeState(WMPPlayState.wmppsPaused)
        End Sub

        Public Sub [stop]()
            basePosition = 0
            player.ChangeState(WMPPlayState.wmppsStopped)
        End Sub
    End Class
End Namespace

Namespace AxWMPLib
    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer

        Public Sub New(ByVal newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_PlayStateChangeEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_PlayStateChangeEvent)

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Private urlValue As String = ""
        Private state As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsUndefined
        Public ReadOnly Property Ctlcontrols As WMPLib.WMPControls
        Public ReadOnly Property currentMedia As New WMPLib.WMPMedia
        Public ReadOnly Property settings As New WMPLib.WMPSettings
        Public Property OcxState As AxHost.State
        Public Property uiMode As String = "full"
        Public Event PlayStateChange As _WMPOCXEvents_PlayStateChangeEventHandler

        Public Sub New()
            Ctlcontrols = New WMPLib.WMPControls(Me)
        End Sub

        Public Property URL As String
            Get
                Return urlValue
            End Get
            Set(ByVal value As String)
                Ctlcontrols.stop()
                urlValue = value
                ' Only RIFF/WAVE lengths are read, so other media report a duration of 0. The real
                ' player reports their length once they are opened.
                currentMedia.durationValue = WaveFile.Duration(value)
                ' As in the real control, the media opens and starts playing after the setter returns.
                If settings.autoStart Then
                    Dim opening As New Timer With {.Interval = 1}
                    AddHandler opening.Tick, Sub()
                                                 opening.Dispose()
                                                 If urlValue = value Then Ctlcontrols.play()
                                             End Sub
                    opening.Start()
                End If
            End Set
        End Property

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                Return state
            End Get
        End Property

        Public ReadOnly Property isOnline As Boolean
            Get
                Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
            End Get
        End Property

        Friend Sub ChangeState(ByVal newState As WMPLib.WMPPlayState)
            state = newState
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(newState))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
