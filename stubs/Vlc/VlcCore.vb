' Stand-in for the Vlc.DotNet core types the WinForms control exposes (audio and track
' management, player event args), handing on to LibVLCSharp's MediaPlayer.
Imports System.Collections.Generic
Imports System.Linq
Imports LibVLCSharp.Shared

Namespace Vlc.DotNet.Core

    Public Class TrackDescription
        Public Sub New(id As Integer, name As String)
            Me.ID = id
            Me.Name = name
        End Sub
        Public ReadOnly Property ID As Integer
        Public ReadOnly Property Name As String
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ' One class for audio tracks and subtitles, in the order LibVLC lists them (its "Disable" entry included).
    Public Class TracksManagement
        Private ReadOnly _player As Func(Of MediaPlayer)
        Private ReadOnly _audio As Boolean

        Friend Sub New(player As Func(Of MediaPlayer), audio As Boolean)
            _player = player
            _audio = audio
        End Sub

        Public ReadOnly Property All As IEnumerable(Of TrackDescription)
            Get
                Dim p = _player()
                Dim tracks = If(_audio, p.AudioTrackDescription, p.SpuDescription)
                Return tracks.Select(Function(t) New TrackDescription(t.Id, t.Name)).ToList()
            End Get
        End Property

        Public Property Current As TrackDescription
            Get
                Dim p = _player()
                Dim id = If(_audio, p.AudioTrack, p.Spu)
                Return All.FirstOrDefault(Function(t) t.ID = id)
            End Get
            Set(value As TrackDescription)
                Dim id = If(value Is Nothing, -1, value.ID)
                If _audio Then _player().SetAudioTrack(id) Else _player().SetSpu(id)
            End Set
        End Property
    End Class

    Public Class AudioManagement
        Private ReadOnly _player As Func(Of MediaPlayer)

        Friend Sub New(player As Func(Of MediaPlayer))
            _player = player
            Tracks = New TracksManagement(player, True)
        End Sub

        Public ReadOnly Property Tracks As TracksManagement

        Public Property IsMute As Boolean
            Get
                Return _player().Mute
            End Get
            Set(value As Boolean)
                _player().Mute = value
            End Set
        End Property
    End Class

    Public Class VlcMediaPlayerOpeningEventArgs
        Inherits EventArgs
    End Class

    Public Class VlcMediaPlayerPlayingEventArgs
        Inherits EventArgs
    End Class

    Public Class VlcMediaPlayerLengthChangedEventArgs
        Inherits EventArgs
        Public Sub New(newLength As Long)
            Me.NewLength = newLength
        End Sub
        Public ReadOnly Property NewLength As Long ' ms
    End Class

    Public Class VlcMediaPlayerTimeChangedEventArgs
        Inherits EventArgs
        Public Sub New(newTime As Long)
            Me.NewTime = newTime
        End Sub
        Public ReadOnly Property NewTime As Long ' ms
    End Class

    Public Class VlcMediaPlayerStoppedEventArgs
        Inherits EventArgs
    End Class

    Public Class VlcMediaPlayerEndReachedEventArgs
        Inherits EventArgs
    End Class

    Public Class VlcMediaPlayerEncounteredErrorEventArgs
        Inherits EventArgs
    End Class

End Namespace
