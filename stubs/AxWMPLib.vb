' Stand-in for the Windows Media Player ActiveX control (AxWMPLib), a Windows renderer that
' can't be had here: it keeps the URL, the play state, the position and the settings that the
' program reads and sets, and raises ClickEvent when clicked. It makes no sound and no picture.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace AxWMPLib
    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Public Event ClickEvent(ByVal sender As Object, ByVal e As _WMPOCXEvents_ClickEvent)

        Private indirizzo As String = ""

        Public Sub New()
            Ctlcontrols = New WMPControls(Me)
        End Sub

        Public Property OcxState As AxHost.State
        Public Property Ctlenabled As Boolean = True
        Public ReadOnly Property Ctlcontrols As WMPControls
        Public ReadOnly Property settings As New WMPSettings

        ''' <summary>
        ''' A new URL loads stopped at 0; Nothing reads back as "".
        ''' </summary>
        Public Property URL As String
            Get
                Return indirizzo
            End Get
            Set(ByVal value As String)
                Ctlcontrols.stop()
                indirizzo = If(value, "")
            End Set
        End Property

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                Return Ctlcontrols.stato
            End Get
        End Property

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ClickEvent(Me, New _WMPOCXEvents_ClickEvent())
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' play, pause and stop; currentPosition in seconds runs with the clock while playing.
    ''' </summary>
    Public Class WMPControls
        Private ReadOnly player As AxWindowsMediaPlayer
        Private ReadOnly orologio As New Diagnostics.Stopwatch()
        Private posizione As Double = 0
        Friend stato As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsStopped

        Friend Sub New(ByVal player As AxWindowsMediaPlayer)
            Me.player = player
        End Sub

        Public Property currentPosition As Double
            Get
                Return posizione + orologio.Elapsed.TotalSeconds
            End Get
            Set(ByVal value As Double)
                posizione = value
                If stato = WMPLib.WMPPlayState.wmppsPlaying Then orologio.Restart() Else orologio.Reset()
            End Set
        End Property

        Public Sub play()
            If player.URL <> "" And stato <> WMPLib.WMPPlayState.wmppsPlaying Then
                stato = WMPLib.WMPPlayState.wmppsPlaying
                orologio.Restart()
            End If
        End Sub

        Public Sub pause()
            If stato = WMPLib.WMPPlayState.wmppsPlaying Then
                posizione = currentPosition
                orologio.Reset()
                stato = WMPLib.WMPPlayState.wmppsPaused
            End If
        End Sub

        Public Sub [stop]()
            orologio.Reset()
            posizione = 0
            stato = WMPLib.WMPPlayState.wmppsStopped
        End Sub
    End Class

    Public Class WMPSettings
        Public Property balance As Integer = 0
        Public Property volume As Integer = 50
    End Class

    Public Class _WMPOCXEvents_ClickEvent
    End Class
End Namespace
