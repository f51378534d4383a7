' Stand-in for the Vlc.DotNet WinForms control (Vlc.DotNet.Forms.VlcControl): a small
' WinForms control that hands on to LibVLCSharp (the real libVLC binding) over the system libvlc.
Imports System.IO
Imports LibVLCSharp.Shared
Imports Vlc.DotNet.Core

Namespace Vlc.DotNet.Forms

    Public Class VlcLibDirectoryNeededEventArgs
        Inherits EventArgs
        Public Property VlcLibDirectory As DirectoryInfo
    End Class

    Public Class VlcControl
        Inherits Control

        Private _libVlc As LibVLC
        Private _player As MediaPlayer
        Private _libDirectory As DirectoryInfo ' only held: libvlc comes from the system
        Private ReadOnly _uiContext As Threading.SynchronizationContext

        Public Event VlcLibDirectoryNeeded As EventHandler(Of VlcLibDirectoryNeededEventArgs)
        Public Event Opening As EventHandler(Of VlcMediaPlayerOpeningEventArgs)
        Public Event Playing As EventHandler(Of VlcMediaPlayerPlayingEventArgs)
        Public Event LengthChanged As EventHandler(Of VlcMediaPlayerLengthChangedEventArgs)
        Public Event TimeChanged As EventHandler(Of VlcMediaPlayerTimeChangedEventArgs)
        Public Event Stopped As EventHandler(Of VlcMediaPlayerStoppedEventArgs)
        Public Event EndReached As EventHandler(Of VlcMediaPlayerEndReachedEventArgs)
        Public Event EncounteredError As EventHandler(Of VlcMediaPlayerEncounteredErrorEventArgs)

        Public Sub New()
            BackColor = Color.Black
            _uiContext = Threading.SynchronizationContext.Current
            Audio = New AudioManagement(AddressOf GetPlayer)
            SubTitles = New TracksManagement(AddressOf GetPlayer, False)
        End Sub

        Public ReadOnly Property Audio As AudioManagement
        Public ReadOnly Property SubTitles As TracksManagement

        Public ReadOnly Property VlcMediaPlayer As MediaPlayer
            Get
                Return GetPlayer()
            End Get
        End Property

        Public Property Time As Long
            Get
                Return GetPlayer().Time
            End Get
            Set(value As Long)
                GetPlayer().Time = value
            End Set
        End Property

        Public Sub Play(mrl As String, ParamArray options As String())
            Dim player = GetPlayer()
            Dim kind = If(mrl.Contains("://"), FromType.FromLocation, FromType.FromPath)
            Using media As New Media(_libVlc, mrl, kind, options)
                player.Play(media)
            End Using
        End Sub

        Public Sub Play()
            GetPlayer().Play()
        End Sub

        Public Sub Pause()
            GetPlayer().SetPause(True)
        End Sub

        Public Sub [Stop]()
            If _player IsNot Nothing Then _player.Stop()
        End Sub

        ' Made lazily: VlcLibDirectoryNeeded is raised once, just before LibVLC is first created.
        Private Function GetPlayer() As MediaPlayer
            If _player IsNot Nothing Then Return _player
            Dim args As New VlcLibDirectoryNeededEventArgs()
            RaiseEvent VlcLibDirectoryNeeded(Me, args)
            ' A null VlcLibDirectory is accepted here and nothing is loaded from it. Vlc.DotNet's
            ' control instead throws when the directory is still unset after this event.
            _libDirectory = args.VlcLibDirectory
            ' --no-xlib: the host toolkit's Xlib is not set up for threads, so keep libvlc on XCB.
            _libVlc = New LibVLC("--no-xlib", "--quiet")
            Dim p As New MediaPlayer(_libVlc)
            ' Vlc.DotNet's control raises these events on the libvlc thread, where handlers must
            ' marshal to the UI themselves. This stub instead posts each one to the UI thread, so
            ' handlers run later and may touch controls directly.
            AddHandler p.Opening, Sub(s, e) Post(Sub() RaiseEvent Opening(Me, New VlcMediaPlayerOpeningEventArgs()))
            AddHandler p.Playing, Sub(s, e) Post(Sub() RaiseEvent Playing(Me, New VlcMediaPlayerPlayingEventArgs()))
            AddHandler p.LengthChanged, Sub(s, e) Post(Sub() RaiseEvent LengthChanged(Me, New VlcMediaPlayerLengthChangedEventArgs(e.Length)))
            AddHandler p.TimeChanged, Sub(s, e) Post(Sub() RaiseEvent TimeChanged(Me, New VlcMediaPlayerTimeChangedEventArgs(e.Time)))
            AddHandler p.Stopped, Sub(s, e) Post(Sub() RaiseEvent Stopped(Me, New VlcMediaPlayerStoppedEventArgs()))
            AddHandler p.EndReached, Sub(s, e) Post(Sub() RaiseEvent EndReached(Me, New VlcMediaPlayerEndReachedEventArgs()))
            AddHandler p.EncounteredError, Sub(s, e) Post(Sub() RaiseEvent EncounteredError(Me, New VlcMediaPlayerEncounteredErrorEventArgs()))
            _player = p
            BindWindow()
            Return p
        End Function

        ' libvlc raises its events on its own thread: hand them to the UI thread without waiting
        ' (BeginInvoke while the handle exists, else the UI thread's synchronization context).
        Private Sub Post(raise As Action)
            Dim run As MethodInvoker = Sub()
                                           If Not IsDisposed Then raise()
                                       End Sub
            Try
                If IsHandleCreated AndAlso Not IsDisposed Then
                    BeginInvoke(run)
                ElseIf _uiContext IsNot Nothing Then
                    _uiContext.Post(Sub(state) run(), Nothing)
                End If
            Catch ex As InvalidOperationException ' handle went away meanwhile
            End Try
        End Sub

        ' Video goes into this control's own window: an X11 window id under Mono on X11, an HWND on Windows.
        Private Sub BindWindow()
            If _player Is Nothing OrElse Not IsHandleCreated Then Return
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                _player.XWindow = CUInt(Handle.ToInt64())
            Else
                _player.Hwnd = Handle
            End If
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            BindWindow()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _player IsNot Nothing Then
                Dim p = _player
                _player = Nothing
                p.Stop()
                p.Dispose()
                _libVlc.Dispose()
                _libVlc = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
