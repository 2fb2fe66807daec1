' Stand-in for Windows Media Player's ActiveX control (AxWMPLib.AxWindowsMediaPlayer, WMPLib.WMPPlayState), used by
' FormVideo. It decodes nothing: it keeps the URL, the play state and the position (which runs while playing).
Imports System.Diagnostics
Imports System.Drawing
Imports System.Windows.Forms

Namespace WMPLib
    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
    End Enum

    Public Class WMPControls
        Private ReadOnly _chrono As New Stopwatch
        Private _depart As Double = 0
        Friend Etat As WMPPlayState = WMPPlayState.wmppsUndefined
        Friend Changement As Action

        Public Property currentPosition As Double
            Get
                ' The position keeps growing while playing, because this stub knows no media
                ' length; the real player stops at the end of the media.
                Return _depart + _chrono.Elapsed.TotalSeconds
            End Get
            Set(value As Double)
                _depart = Math.Max(0, value)
                If _chrono.IsRunning Then _chrono.Restart() Else _chrono.Reset()
            End Set
        End Property

        Public Sub play()
            _chrono.Start()
            Changer(WMPPlayState.wmppsPlaying)
        End Sub

        Public Sub pause()
            _chrono.Stop()
            Changer(WMPPlayState.wmppsPaused)
        End Sub

        Public Sub [stop]()
            _chrono.Reset()
            _depart = 0
            Changer(WMPPlayState.wmppsStopped)
        End Sub

        Private Sub Changer(e As WMPPlayState)
            Etat = e
            If Changement IsNot Nothing Then Changement()
        End Sub
    End Class
End Namespace

Namespace AxWMPLib
    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private _url As String = ""
        Public ReadOnly Property Ctlcontrols As New WMPLib.WMPControls
        Public Property uiMode As String = "full"
        Public Property stretchToFit As Boolean
        Public Property OcxState As AxHost.State

        Public Sub New()
            BackColor = Color.Black
            ForeColor = Color.White
            Ctlcontrols.Changement = AddressOf Invalidate
        End Sub

        Public Property URL As String
            Get
                Return _url
            End Get
            Set(value As String)
                ' Setting the URL here only stops the player and resets the position; the real
                ' control, with its default autoStart setting, starts playing the new media.
                Ctlcontrols.stop()
                _url = If(value, "")
            End Set
        End Property

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                Return Ctlcontrols.Etat
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, IO.Path.GetFileName(_url) & "  [" & playState.ToString.Substring(5) & "]", Font, ClientRectangle, ForeColor)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
