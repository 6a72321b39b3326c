' Stand-in for the Windows Media Player ActiveX control (AxWMPLib, WMPLib), a renderer that can't be
' had here: a plain control that shows the file's name and its state. Its position runs with the
' clock while it plays and stands still when it is paused.
Namespace Global.AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Label
        Implements ComponentModel.ISupportInitialize

        Private file As String = ""
        Public Property OcxState As AxHost.State
        Public Property enableContextMenu As Boolean
        Public Property fullScreen As Boolean
        Public ReadOnly Property Ctlcontrols As WMPLib.IWMPControls

        Public Sub New()
            Ctlcontrols = New WMPLib.IWMPControls(Me)
        End Sub

        ' Opens the file and plays it from the start.
        Public Property URL As String
            Get
                Return file
            End Get
            Set(value As String)
                file = value
                Ctlcontrols.stop()
                Ctlcontrols.play()
            End Set
        End Property

        Friend Sub ShowState(state As String)
            Text = IO.Path.GetFileName(file) & " - " & state
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Global.WMPLib

    Public Class IWMPControls
        Private ReadOnly player As AxWMPLib.AxWindowsMediaPlayer
        Private ReadOnly clock As New Stopwatch
        Private start As Double

        Friend Sub New(player As AxWMPLib.AxWindowsMediaPlayer)
            Me.player = player
        End Sub

        ' Seconds from the start of the file.
        Public Property currentPosition As Double
            Get
                Return start + clock.Elapsed.TotalSeconds
            End Get
            Set(value As Double)
                start = value
                If clock.IsRunning Then clock.Restart() Else clock.Reset()
            End Set
        End Property

        Public Sub play()
            If player.URL = "" Then Return
            clock.Start()
            player.ShowState("playing")
        End Sub

        Public Sub pause()
            clock.Stop()
            player.ShowState("paused")
        End Sub

        Public Sub [stop]()
            clock.Reset()
            start = 0
            player.ShowState("stopped")
        End Sub
    End Class

End Namespace
