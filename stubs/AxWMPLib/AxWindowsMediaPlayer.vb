' STAND-IN: Windows Media Player's ActiveX control is a Windows host that these machines lack.
' This plain control keeps what DarkOwl tells it and plays no sound: play and stop each write one
' Trace line naming the URL, volume and loop, and a volume change writes one too, so log.txt
' shows what would be heard.

Public Class AxWindowsMediaPlayer
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Private ReadOnly ControlsValue As PlayerControls
    Private ReadOnly SettingsValue As PlayerSettings

    Public Sub New()
        ControlsValue = New PlayerControls(Me)
        SettingsValue = New PlayerSettings()
    End Sub

    ''' <summary>
    ''' The designer's saved control state; the stand-in takes Nothing.
    ''' </summary>
    Public Property OcxState As AxHost.State

    Public Property URL As String = ""

    Public ReadOnly Property Ctlcontrols As PlayerControls
        Get
            Return ControlsValue
        End Get
    End Property

    Public ReadOnly Property settings As PlayerSettings
        Get
            Return SettingsValue
        End Get
    End Property

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    Friend Sub WriteState(ByVal action As String)
        Trace.WriteLine("(MusicPlayer " & action & " [URL=" & URL & "] [volume=" & SettingsValue.volume & _
                        "] [loop=" & SettingsValue.LoopOn & "])")
        Trace.Flush()
    End Sub
End Class

Public Class PlayerControls
    Private ReadOnly Player As AxWindowsMediaPlayer

    Friend Sub New(ByVal owner As AxWindowsMediaPlayer)
        Player = owner
    End Sub

    Public Sub play()
        Player.WriteState("play")
    End Sub

    Public Sub [stop]()
        Player.WriteState("stop")
    End Sub
End Class

Public Class PlayerSettings
    Private VolumeValue As Integer
    Friend LoopOn As Boolean

    Public Property volume As Integer
        Get
            Return VolumeValue
        End Get
        Set(ByVal value As Integer)
            If value <> VolumeValue Then
                Trace.WriteLine("(MusicPlayer volume [volume=" & value & "])")
                Trace.Flush()
            End If
            VolumeValue = value
        End Set
    End Property

    ''' <summary>
    ''' Only the "loop" mode is kept; DarkOwl sets no other.
    ''' </summary>
    Public Sub setMode(ByVal mode As String, ByVal modeOn As Boolean)
        If mode = "loop" Then LoopOn = modeOn
    End Sub
End Class
