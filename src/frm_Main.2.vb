Imports Singletons

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stop, error and end-of-media all route here, so every way playback ends leaves the controls
    ''' in this one state.
    ''' </summary>
    Private Sub ResetPlaybackControls()
        SingletonHolder070.Invoke(StreamStatusSymbol, SingletonHolder1102.Run(ResourceReader.ReadInt32(9632)))
        InstanceHolder0682.Invoke(StreamPerformanceLabel, SystemHelpers.BuildKey(EmbeddedStringReader.ReadString(24104)))
        JadeQuartzHolder.Invoke(StreamStatusProgressBar, ResourceReader.ReadInt32(9636))
        InstanceHolder0682.Invoke(StatusText, SystemHelpers.BuildKey(EmbeddedStringReader.ReadString(24109)))
        InstanceHolder100.Invoke(PlayButton, EmbeddedStringReader.ReadString(22746))
        SingletonHolder057.Invoke(PlayButton, EmbeddedStringReader.ReadString(21121))
        AmberPebbleHolder.Invoke(SeekTrack, ResourceReader.ReadInt32(9640))
        SingletonHolder085.Invoke(StreamDetailsLabel, EmbeddedStringReader.ReadString(22408))
        _isFormReady = ResourceReader.ReadInt32(9644) <> 0
    End Sub

    Private Sub OnPlayButtonClick(sender As Object, e As EventArgs)
        ' The branch keys off PlayButton checked against the same string that the Else branch and
        ' ResetPlaybackControls assign to PlayButton. That assigned value is the toggle state, so
        ' keep all three places in step or the button stops switching between play and pause.
        If SingletonHolder053.Run(SharedHolder127.Invoke(PlayButton), EmbeddedStringReader.ReadString(22746), ResourceReader.ReadInt32(9744) <> 0) Then
            SharedHolder032.Invoke(VideoPlayer)
            InstanceHolder100.Invoke(PlayButton, EmbeddedStringReader.ReadString(24061))
            SingletonHolder057.Invoke(PlayButton, SingletonHolder1102.Run(ResourceReader.ReadInt32(9748)))
        Else
            InstanceHolder100.Invoke(PlayButton, EmbeddedStringReader.ReadString(22746))
            SharedHolder088.Invoke(VideoPlayer)
            SingletonHolder057.Invoke(PlayButton, EmbeddedStringReader.ReadString(21121))
        End If
    End Sub

    Private Sub LoadAudioTracks(sender As Object, e As EventArgs)
        If Not _audioTracksLoaded Then
            ' The player's track list is copied with ToList before it goes to the combo box, so
            ' the box gets a snapshot. Later track changes in the player need another load.
            SharedHolder059.Invoke(SingletonHolder144.Invoke(AzurePebbleHolder.Invoke(VideoPlayer)), InstanceHolder0032.Invoke(SharedHolder064.Invoke(SingletonHolder144.Invoke(AzurePebbleHolder.Invoke(VideoPlayer))).ToList(), InstanceHolderThirteen.Invoke(AudioTracksComboBox)))
        End If
    End Sub

    Private Sub LoadSubtitleTracks(sender As Object, e As EventArgs)
        If Not _isAckReceived Then
            SharedHolder059.Invoke(AzureMeadowHolder.Invoke(VideoPlayer), InstanceHolder0032.Invoke(SharedHolder064.Invoke(AzureMeadowHolder.Invoke(VideoPlayer)).ToList(), InstanceHolderThirteen.Invoke(SubtitleTracksComboBox)))
        End If
    End Sub

    Private Sub OnPlayerMouseDown(sender As Object, e As MouseEventArgs)
        ShowControls()
        ' A press on the player swaps the play button image; ResetPlayButtonImage sets a different
        ' one.
        InstanceHolder0492.Invoke(PlayButton, SingletonHolder075.Run())
    End Sub

    Private Sub OnLengthChanged(sender As Object, e As Vlc.DotNet.Core.VlcMediaPlayerLengthChangedEventArgs)
        ' OnLengthChanged, OnPlaybackToggleClick and UpdateTimeDisplay all gate on this same call
        ' over _apiEndpoint, so change them together.
        If SingletonHolder054.Run(_apiEndpoint, EmbeddedStringReader.ReadString(22972), ResourceReader.ReadInt32(9752) <> 0) <> ResourceReader.ReadInt32(9756) Then
            ' The seek bar range comes from the player's length, so seeking and the time display
            ' share the player's units. CInt throws if the length exceeds Integer range.
            InstanceHolderEighteen.Invoke(SeekTrack, CInt(InstanceHolder106.Invoke(AmberHarborHolder.Invoke(VideoPlayer))))
        End If
    End Sub

    Private Sub OnPlaybackToggleClick(sender As Object, e As MouseEventArgs)
        _isPlaying = ResourceReader.ReadInt32(9760) <> 0
        ' When this matches, the bar is reset instead of seeking, so the player position is left
        ' as it was.
        If SingletonHolder054.Run(_apiEndpoint, EmbeddedStringReader.ReadString(22972), ResourceReader.ReadInt32(9764) <> 0) = ResourceReader.ReadInt32(9768) Then
            AmberPebbleHolder.Invoke(SeekTrack, ResourceReader.ReadInt32(9772))
        Else
            ' Writes the bar value back to the player. This relies on the bar range set from the
            ' player's length in OnLengthChanged.
            AmberNectarHolder.Invoke(VideoPlayer, SingletonHolder063.Invoke(SeekTrack))
        End If
    End Sub

    Private Sub UpdateTimeDisplay(sender As Object, e As EventArgs)
        If SingletonHolder054.Run(_apiEndpoint, EmbeddedStringReader.ReadString(22972), ResourceReader.ReadInt32(9776) <> 0) <> ResourceReader.ReadInt32(9780) Then
            Dim label As DevComponents.DotNetBar.LabelX = TimeLabel
            Dim prefix As String = SystemHelpers.BuildKey(EmbeddedStringReader.ReadString(24146))
            ' Elapsed time comes from the seek bar, not the player, so the label shows where the
            ' bar sits, including during a drag.
            Dim elapsed As TimeSpan = InstanceHolder1102.Run(SingletonHolder063.Invoke(SeekTrack))
            SingletonHolder085.Invoke(label, InstanceHolder046.Run(prefix, SingletonHolder0632.Run(elapsed, EmbeddedStringReader.ReadString(24114))))
        End If
    End Sub

    Private Sub OnPlayerMouseUp(sender As Object, e As MouseEventArgs)
        HandlePlayerMouseUp()
    End Sub

    Private Sub OnMuteChanged(sender As Object, e As EventArgs)
        InstanceHolder079.Invoke(AzurePebbleHolder.Invoke(VideoPlayer), ResourceReader.ReadInt32(9916) <> 0)
        SingletonHolder070.Invoke(StateSymbol, SingletonHolder1102.Run(ResourceReader.ReadInt32(9920)))
    End Sub

    Private Sub OnRepeatChanged(sender As Object, e As EventArgs)
        InstanceHolder079.Invoke(AzurePebbleHolder.Invoke(VideoPlayer), ResourceReader.ReadInt32(9924) <> 0)
        SingletonHolder070.Invoke(StateSymbol, SingletonHolder1102.Run(ResourceReader.ReadInt32(9928)))
    End Sub

    Private Sub PlayMedia(sender As Object, e As EventArgs)
        SharedHolder032.Invoke(VideoPlayer)
    End Sub

    Private Sub PauseMedia(sender As Object, e As EventArgs)
        SharedHolder088.Invoke(VideoPlayer)
    End Sub

    Private Sub StopMedia(sender As Object, e As EventArgs)
        InstanceHolder088.Invoke(VideoPlayer)
    End Sub

    Private Sub ShowOpenDialog(sender As Object, e As EventArgs)
        Dim result As DialogResult = SharedHolder134.Invoke(DialogHolder.Instance.OpenDialog)
    End Sub

    Private Sub OnMediaStopped(sender As Object, e As Vlc.DotNet.Core.VlcMediaPlayerStoppedEventArgs)
        ResetPlaybackControls()
    End Sub

    Private Sub OnMediaEncounteredError(sender As Object, e As Vlc.DotNet.Core.VlcMediaPlayerEncounteredErrorEventArgs)
        ResetPlaybackControls()
    End Sub

    Private Sub OnMediaEndReached(sender As Object, e As Vlc.DotNet.Core.VlcMediaPlayerEndReachedEventArgs)
        ResetPlaybackControls()
    End Sub

    Private Sub OnPlayerLeave(sender As Object, e As EventArgs)
        HideControls()
    End Sub

    Private Sub OnPanelMouseMove(sender As Object, e As MouseEventArgs)
        ShowControls()
    End Sub

    Private Sub OnOverlayMouseMove(sender As Object, e As MouseEventArgs)
        ShowControls()
    End Sub

    Private Sub OnLabelMouseMove(sender As Object, e As MouseEventArgs)
        ShowControls()
    End Sub

    Private Sub OnSymbolMouseMove(sender As Object, e As MouseEventArgs)
        ShowControls()
    End Sub

    Private Sub OnBarMouseMove(sender As Object, e As MouseEventArgs)
        ShowControls()
    End Sub

    Private Sub OnVideoMouseMove(sender As Object, e As MouseEventArgs)
        ShowControls()
    End Sub

    Private Sub ResetPlayButtonImage(sender As Object, e As EventArgs)
        InstanceHolder0492.Invoke(PlayButton, InstanceHolder125.Run())
    End Sub

    Private Sub OnMouseStateChanged(sender As Object, e As MouseEventArgs)
        _isPlaying = ResourceReader.ReadInt32(9932) <> 0
    End Sub

    Private Sub OnMediaOpening(sender As Object, e As Vlc.DotNet.Core.VlcMediaPlayerOpeningEventArgs)
        _isFormReady = ResourceReader.ReadInt32(9972) <> 0
        InstanceHolder0682.Invoke(StatusText, SystemHelpers.BuildKey(EmbeddedStringReader.ReadString(24151)))
    End Sub

    Private Sub OnLibDirectoryNeeded(sender As Object, e As Vlc.DotNet.Forms.VlcLibDirectoryNeededEventArgs)
        ' Supplies the native library folder through the event args, which the player needs before
        ' it can start.
        SingletonHolder031.Invoke(e, InstanceHolder1242.Run(InstanceHolder0582.Run()))
    End Sub

    Private Sub OnVideoPanelResize(sender As Object, e As EventArgs)
        UpdateVideoLayout()
    End Sub

    Private Sub OnVideoPanelMouseDown(sender As Object, e As MouseEventArgs)
        UpdateVideoLayout()
    End Sub

    ''' <summary>
    ''' The result does not depend on pathText and comes from the same resource on every call.
    ''' </summary>
    Private Function TrySetStatusText(ByVal pathText As String) As Boolean
        ' StatusLabel is acted on before its new text is set.
        SharedHolder010.Invoke(StatusLabel)
        ' The text is a fixed prefix joined with pathText.
        SharedHolder021.Invoke(StatusLabel, InstanceHolder046.Run(SystemHelpers.BuildKey(EmbeddedStringReader.ReadString(19349)), pathText))
        Return ResourceReader.ReadInt32(10016) <> 0
    End Function

    Private Sub ShowControls()
        ' _savedPosition is reset before the early return, so it changes on every mouse move, even
        ' when nothing else happens.
        _savedPosition = ResourceReader.ReadInt32(10020)
        Dim cursorPosition As Point = SingletonHolder1202.Run()
        ' Returns early when the check of _currentStreamName against the cursor position text
        ' matches. The panel and timer are then left untouched.
        If SingletonHolder054.Run(_currentStreamName, cursorPosition.ToString(), ResourceReader.ReadInt32(10024) <> 0) = ResourceReader.ReadInt32(10028) Then
            Return
        End If
        ' ShowControls and HideControls use the same guard on RibbonPanel, so both do nothing
        ' while it returns true.
        If Not SingletonHolder145.Invoke(RibbonPanel) Then
            JadeLanternHolder.Invoke(RibbonPanel, ResourceReader.ReadInt32(10032) <> 0)
            ' Both show and hide pass UpdateTimer2 to the same call, so the timer follows every
            ' change of the panel's visibility.
            SingletonHolder116.Invoke(UpdateTimer2)
        End If
    End Sub

    Private Sub HideControls()
        If Not SingletonHolder145.Invoke(RibbonPanel) Then
            _savedPosition = ResourceReader.ReadInt32(10036)
            JadeLanternHolder.Invoke(RibbonPanel, ResourceReader.ReadInt32(10040) <> 0)
            SingletonHolder116.Invoke(UpdateTimer2)
        End If
    End Sub

End Class
