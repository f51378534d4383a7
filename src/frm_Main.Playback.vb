' Runs a media player window for the account answer handed to the constructor. On load it lists
' the answer's user_info, then a background worker fetches live and VOD categories through the
' server's player_api.php. Selecting a category runs a second worker for that category's streams,
' and both workers report to one completion handler. Activating a stream sets _apiEndpoint and
' builds the play address, and the seek-bar handlers then gate on that field. The mouse-down and
' mouse-up handlers on the seek bar write _isSeeking, which OnTimeChanged reads, while player
' events reset the controls or fill the track combos.
Imports Singletons

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores the overlay, labels, play button and seek bar from resource values, and rewrites
    ''' _isFormReady. The Stopped, EncounteredError and EndReached handlers all run it. The Tag it
    ''' writes is the same string OnPlayButtonClick compares against, so the first click after a
    ''' reset takes the play branch.
    ''' </summary>
    Private Sub ResetPlaybackControls()
        StreamStatusSymbol.Symbol = ChrW(ResourceReader.ReadInt32(9632))
        StreamPerformanceLabel.Text = SystemHelpers.Translate(EmbeddedStringReader.ReadString(24104))
        StreamStatusProgressBar.Value = ResourceReader.ReadInt32(9636)
        PlayingStatusLabel.Text = SystemHelpers.Translate(EmbeddedStringReader.ReadString(24109))
        PlayButton.Tag = EmbeddedStringReader.ReadString(22746)
        PlayButton.Symbol = EmbeddedStringReader.ReadString(21121)
        SeekTrack.Value = ResourceReader.ReadInt32(9640)
        StreamDetailsLabel.Text = EmbeddedStringReader.ReadString(22408)
        _isFormReady = ResourceReader.ReadInt32(9644) <> 0
    End Sub

    Private Sub OnPlayButtonClick(sender As Object, e As EventArgs) Handles PlayButton.Click
        ' The Tag toggles between two resource strings. When it matches the string at 22746, the
        ' click plays and stores the other string, and otherwise it pauses and restores 22746. The
        ' third argument chooses text or binary comparison from a resource value.
        If CompilerServices.Operators.ConditionalCompareObjectEqual(PlayButton.Tag, EmbeddedStringReader.ReadString(22746), ResourceReader.ReadInt32(9744) <> 0) Then
            VideoPlayer.Play()
            PlayButton.Tag = EmbeddedStringReader.ReadString(24061)
            PlayButton.Symbol = ChrW(ResourceReader.ReadInt32(9748))
        Else
            PlayButton.Tag = EmbeddedStringReader.ReadString(22746)
            VideoPlayer.Pause()
            PlayButton.Symbol = EmbeddedStringReader.ReadString(21121)
        End If
    End Sub

    ''' <summary>
    ''' The index lookup needs SelectedIndex to fall inside the player's track list. That holds
    ''' while the items are the ones OnMediaPlaying copied from the same list.
    ''' </summary>
    Private Sub SelectAudioTrack(sender As Object, e As EventArgs) Handles AudioTracksComboBox.SelectedIndexChanged
        If Not _audioTracksLoaded Then
            ' The combo lists the player's tracks in the player's order, so its index picks the track.
            VideoPlayer.Audio.Tracks.Current = VideoPlayer.Audio.Tracks.All.ToList()(AudioTracksComboBox.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors SelectAudioTrack for subtitles, but it is gated on _isAckReceived rather than the
    ''' audio flag. The combo was filled from SubTitles.All in the player's order.
    ''' </summary>
    Private Sub SelectSubtitleTrack(sender As Object, e As EventArgs) Handles SubtitleTracksComboBox.SelectedIndexChanged
        If Not _isAckReceived Then
            VideoPlayer.SubTitles.Current = VideoPlayer.SubTitles.All.ToList()(SubtitleTracksComboBox.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Shows the play bar and puts the pressed image on PlayButton. The player's mouse-up handler
    ''' and PlayButton's MouseLeave both put the normal image back.
    ''' </summary>
    Private Sub OnPlayerMouseDown(sender As Object, e As MouseEventArgs) Handles VideoPlayer.MouseDown
        ShowControls()
        PlayButton.Image = My.Resources.PlayButtonPressed
    End Sub

    Private Sub OnLengthChanged(sender As Object, e As Vlc.DotNet.Core.VlcMediaPlayerLengthChangedEventArgs) Handles VideoPlayer.LengthChanged
        ' OnLengthChanged, OnSeekTrackMouseUp and UpdateTimeDisplay all gate on this same call
        ' over _apiEndpoint, so change them together.
        If CompilerServices.Operators.CompareString(_apiEndpoint, EmbeddedStringReader.ReadString(22972), ResourceReader.ReadInt32(9752) <> 0) <> ResourceReader.ReadInt32(9756) Then
            ' The player reports length as a Long, and CInt throws OverflowException above
            ' Integer.MaxValue. The bar shares its units with VideoPlayer.Time and with
            ' TimeSpan.FromMilliseconds in UpdateTimeDisplay.
            SeekTrack.Maximum = CInt(VideoPlayer.VlcMediaPlayer.Length)
        End If
    End Sub

    ''' <summary>
    ''' OnSeekTrackMouseDown writes the same flag from another resource entry, and OnTimeChanged
    ''' only moves the bar when it is False.
    ''' </summary>
    Private Sub OnSeekTrackMouseUp(sender As Object, e As MouseEventArgs) Handles SeekTrack.MouseUp
        _isSeeking = ResourceReader.ReadInt32(9760) <> 0
        ' When the comparison returns the resource value, the bar is reset and the player is not
        ' moved. Otherwise the player jumps to the bar's value.
        If CompilerServices.Operators.CompareString(_apiEndpoint, EmbeddedStringReader.ReadString(22972), ResourceReader.ReadInt32(9764) <> 0) = ResourceReader.ReadInt32(9768) Then
            SeekTrack.Value = ResourceReader.ReadInt32(9772)
        Else
            VideoPlayer.Time = SeekTrack.Value
        End If
    End Sub

    ''' <summary>
    ''' Shows the bar's value, not the player's time, so a drag is reflected before the release. For
    ''' example, a value of 83000 gives a TimeSpan of 1 minute 23 seconds, which is then formatted
    ''' with the resource format string after the translated prefix.
    ''' </summary>
    Private Sub UpdateTimeDisplay(sender As Object, e As EventArgs) Handles UpdateTimer.Tick
        If CompilerServices.Operators.CompareString(_apiEndpoint, EmbeddedStringReader.ReadString(22972), ResourceReader.ReadInt32(9776) <> 0) <> ResourceReader.ReadInt32(9780) Then
            Dim prefix As String = SystemHelpers.Translate(EmbeddedStringReader.ReadString(24146))
            Dim elapsed As TimeSpan = TimeSpan.FromMilliseconds(SeekTrack.Value)
            TimeLabel.Text = prefix & elapsed.ToString(EmbeddedStringReader.ReadString(24114))
        End If
    End Sub

    Private Sub OnPlayerMouseUp(sender As Object, e As MouseEventArgs) Handles VideoPlayer.MouseUp
        HandlePlayerMouseUp()
    End Sub

    Private Sub OnSoundOffClick(sender As Object, e As EventArgs) Handles SoundOffRadialButton.Click
        ' The mute flag and the volume glyph both come from resource entries, paired with
        ' OnSoundOnClick's.
        VideoPlayer.Audio.IsMute = ResourceReader.ReadInt32(9916) <> 0
        VolumeSymbol.Symbol = ChrW(ResourceReader.ReadInt32(9920))
    End Sub

    Private Sub OnSoundOnClick(sender As Object, e As EventArgs) Handles SoundOnRadialButton.Click
        VideoPlayer.Audio.IsMute = ResourceReader.ReadInt32(9924) <> 0
        VolumeSymbol.Symbol = ChrW(ResourceReader.ReadInt32(9928))
    End Sub

    Private Sub PlayMedia(sender As Object, e As EventArgs) Handles PlayRadialButton.Click
        ' The radial buttons drive the player directly and leave PlayButton's Tag and Symbol
        ' untouched. The toggle can disagree with the player until a Stopped, EncounteredError or
        ' EndReached event resets it.
        VideoPlayer.Play()
    End Sub

    Private Sub PauseMedia(sender As Object, e As EventArgs) Handles PauseRadialButton.Click
        VideoPlayer.Pause()
    End Sub

    Private Sub StopMedia(sender As Object, e As EventArgs) Handles StopRadialButton.Click
        VideoPlayer.Stop()
    End Sub

    Private Sub ShowSettings(sender As Object, e As EventArgs) Handles SettingsRadialButton.Click
        ' ShowDialog is modal, so this form takes no input until the settings window closes.
        My.Forms.frm_Settings.ShowDialog()
    End Sub

    Private Sub OnMediaStopped(sender As Object, e As Vlc.DotNet.Core.VlcMediaPlayerStoppedEventArgs) Handles VideoPlayer.Stopped
        ResetPlaybackControls()
    End Sub

    Private Sub OnMediaEncounteredError(sender As Object, e As Vlc.DotNet.Core.VlcMediaPlayerEncounteredErrorEventArgs) Handles VideoPlayer.EncounteredError
        ResetPlaybackControls()
    End Sub

    Private Sub OnMediaEndReached(sender As Object, e As Vlc.DotNet.Core.VlcMediaPlayerEndReachedEventArgs) Handles VideoPlayer.EndReached
        ResetPlaybackControls()
    End Sub

    Private Sub OnPlayerLeave(sender As Object, e As EventArgs) Handles VideoPlayer.MouseLeave
        HideControls()
    End Sub

    Private Sub OnPanelMouseMove(sender As Object, e As MouseEventArgs) Handles VideoPanel.MouseMove
        ShowControls()
    End Sub

    Private Sub OnOverlayMouseMove(sender As Object, e As MouseEventArgs) Handles StreamStatusPanel.MouseMove
        ShowControls()
    End Sub

    Private Sub OnLabelMouseMove(sender As Object, e As MouseEventArgs) Handles StreamNameLabel.MouseMove
        ShowControls()
    End Sub

    Private Sub OnSymbolMouseMove(sender As Object, e As MouseEventArgs) Handles StreamStatusSymbol.MouseMove
        ShowControls()
    End Sub

    Private Sub OnBarMouseMove(sender As Object, e As MouseEventArgs) Handles PlayBarPanel.MouseMove
        ShowControls()
    End Sub

    Private Sub OnVideoMouseMove(sender As Object, e As MouseEventArgs) Handles VideoPlayer.MouseMove
        ShowControls()
    End Sub

    Private Sub ResetPlayButtonImage(sender As Object, e As EventArgs) Handles PlayButton.MouseLeave
        PlayButton.Image = My.Resources.PlayButtonNormal
    End Sub

    Private Sub OnSeekTrackMouseDown(sender As Object, e As MouseEventArgs) Handles SeekTrack.MouseDown
        _isSeeking = ResourceReader.ReadInt32(9932) <> 0
    End Sub

    Private Sub OnMediaOpening(sender As Object, e As Vlc.DotNet.Core.VlcMediaPlayerOpeningEventArgs) Handles VideoPlayer.Opening
        ' ResetPlaybackControls writes the same flag from a different resource entry.
        _isFormReady = ResourceReader.ReadInt32(9972) <> 0
        PlayingStatusLabel.Text = SystemHelpers.Translate(EmbeddedStringReader.ReadString(24151))
    End Sub

    Private Sub OnLibDirectoryNeeded(sender As Object, e As Vlc.DotNet.Forms.VlcLibDirectoryNeededEventArgs) Handles VideoPlayer.VlcLibDirectoryNeeded
        ' The player looks for its native libraries in the application's startup folder.
        e.VlcLibDirectory = New IO.DirectoryInfo(Application.StartupPath)
    End Sub

    Private Sub OnVideoPanelResize(sender As Object, e As EventArgs) Handles VideoPanel.Resize
        UpdateVideoLayout()
    End Sub

    Private Sub OnVideoPanelMouseDown(sender As Object, e As MouseEventArgs) Handles VideoPanel.MouseDown
        ' Also re-centres the overlay on a click, not only on resize.
        UpdateVideoLayout()
    End Sub

    ''' <summary>
    ''' The result does not depend on message and comes from the same resource on every call.
    ''' </summary>
    Private Function TrySetStatusText(ByVal message As String) As Boolean
        StatusLabel.Refresh()
        ' The text is a fixed prefix joined with message.
        StatusLabel.Text = SystemHelpers.Translate(EmbeddedStringReader.ReadString(19349)) & message
        Return ResourceReader.ReadInt32(10016) <> 0
    End Function

    Private Sub ShowControls()
        ' This write happens before the early return, so it occurs even when the panel is left
        ' unchanged.
        _savedPosition = ResourceReader.ReadInt32(10020)
        Dim cursorPosition As Point = Cursor.Position
        ' Compares the current stream name with the cursor point's text, such as "{X=10,Y=20}".
        ' When the result equals the resource value, the method leaves before touching the panel.
        If CompilerServices.Operators.CompareString(_currentStreamName, cursorPosition.ToString(), ResourceReader.ReadInt32(10024) <> 0) = ResourceReader.ReadInt32(10028) Then
            Return
        End If
        ' ShowControls and HideControls use the same guard on PlayBarPanel, so both do nothing
        ' while it returns true.
        If Not PlayBarPanel.Visible Then
            PlayBarPanel.Visible = ResourceReader.ReadInt32(10032) <> 0
            ' Both show and hide pass PlayBarTimer to the same call, so the timer follows every
            ' change of the panel's visibility.
            PlayBarTimer.Start()
        End If
    End Sub

    Private Sub HideControls()
        ' Writes _savedPosition and visibility from different resource entries than ShowControls
        ' does, and restarts PlayBarTimer.
        If Not PlayBarPanel.Visible Then
            _savedPosition = ResourceReader.ReadInt32(10036)
            PlayBarPanel.Visible = ResourceReader.ReadInt32(10040) <> 0
            PlayBarTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' The main window for the log-in answer that the sign-in window hands on.
    ''' </summary>
    Public Sub New(accountJson As JObject)
        ' Me.New() builds the designer controls first. _accountJson must be set before Load,
        ' because OnMainLoad and every address builder read it.
        Me.New()
        _accountJson = accountJson
    End Sub

    Private Sub HandlePlayerMouseUp()
        ' Reuses the MouseLeave handler, which ignores its arguments, so Me and Empty are enough.
        ResetPlayButtonImage(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Keeps the stream status panel centred over the video panel.
    ''' </summary>
    Private Sub UpdateVideoLayout()
        ' For example, a 800×450 client area and a 200×100 panel give (300, 175). Integer division
        ' truncates, so a width of 801 also gives 300. The location goes negative when the panel
        ' is larger than the video panel.
        StreamStatusPanel.Location = New Point((VideoPanel.ClientSize.Width - StreamStatusPanel.Width) \ 2, (VideoPanel.ClientSize.Height - StreamStatusPanel.Height) \ 2)
    End Sub

    ''' <summary>
    ''' The server's root address from the answer's server_info, e.g. "http://host:80/".
    ''' </summary>
    Private Function ServerRoot() As String
        Dim server As JToken = _accountJson("server_info")
        Return String.Format("{0}://{1}:{2}/", server("server_protocol"), server("url"), server("port"))
    End Function

    ''' <summary>
    ''' The answer's user_info field (username or password), escaped for an address.
    ''' </summary>
    Private Function Credential(ByVal name As String) As String
        ' Escaping keeps a value like "a&b" (sent as "a%26b") from splitting the query in CallApi.
        ' It also keeps slashes from adding path segments in PlayStream.
        Return Uri.EscapeDataString(CStr(_accountJson("user_info")(name)))
    End Function

    Private Function CallApi(Of T)(ByVal action As String) As List(Of T)
        ' The action is appended unescaped, which is what lets OnLoadWork add "&category_id=…"
        ' after it. For example, "get_live_categories" yields
        ' ".../player_api.php?username=u&password=p&action=get_live_categories".
        Dim address As String = ServerRoot() & "player_api.php?username=" & Credential("username") & "&password=" & Credential("password") & "&action=" & action
        Using client As New Net.WebClient()
            ' The download is synchronous and runs inside DoWork handlers, off the UI thread. A
            ' network or JSON exception surfaces as e.Error in OnListLoaded.
            Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of T))(client.DownloadString(address))
        End Using
    End Function

    Private Sub OnMainLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' Every user_info property becomes a name/value row. Only exp_date and created_at go
        ' through SystemHelpers.ToDate.
        For Each field As JProperty In _accountJson("user_info")
            Dim value As String = field.Value.ToString()
            If field.Name = "exp_date" OrElse field.Name = "created_at" Then
                value = SystemHelpers.ToDate(value).ToString()
            End If
            AccountDetailsList.Items.Add(New ListViewItem({field.Name, value}))
        Next
        UpdateVideoLayout()
        TrySetStatusText("Loading categories")
        ' RunWorkerAsync throws if the worker is already busy. Load runs once per form.
        CategoryWorker.RunWorkerAsync()
    End Sub

    Private Sub OnMainWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles CategoryWorker.DoWork
        ' The two requests run one after the other, and a failure in either fails the whole load.
        Dim live As List(Of dictionary_Live_Categories) = CallApi(Of dictionary_Live_Categories)("get_live_categories")
        Dim vod As List(Of dictionary_VOD_Categories) = CallApi(Of dictionary_VOD_Categories)("get_vod_categories")
        ' Live items come before VOD items. Each Tag keeps the typed category so that OnLoadWork
        ' can tell the kinds apart by type.
        e.Result = live.Select(Function(category) New ListViewItem(category.category_name) With {.Tag = category}).Concat(
            vod.Select(Function(category) New ListViewItem(category.category_name) With {.Tag = category})).ToArray()
    End Sub

    Private Sub OnCategorySelected(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles CategoryListView.ItemSelectionChanged
        ' ItemSelectionChanged also fires on deselection, hence the IsSelected check. A selection
        ' made while StreamWorker is busy is dropped, not queued.
        If e.IsSelected AndAlso Not StreamWorker.IsBusy Then
            TrySetStatusText("Loading " & e.Item.Text)
            StreamWorker.RunWorkerAsync(e.Item.Tag)
        End If
    End Sub

    Private Sub OnLoadWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles StreamWorker.DoWork
        ' Any Tag that is not a live category is treated as VOD. category_id is read late-bound,
        ' so a missing member fails at run time inside the worker.
        If TypeOf e.Argument Is dictionary_Live_Categories Then
            e.Result = CallApi(Of dictionary_Live_Streams)("get_live_streams&category_id=" & e.Argument.category_id).Select(Function(stream) New ListViewItem(stream.name) With {.Tag = stream}).ToArray()
        Else
            e.Result = CallApi(Of dictionary_VOD_Streams)("get_vod_streams&category_id=" & e.Argument.category_id).Select(Function(stream) New ListViewItem(stream.name) With {.Tag = stream}).ToArray()
        End If
    End Sub

    ''' <summary>
    ''' Lists what a worker loaded: categories in CategoryListView, a category's streams in
    ''' StreamListView.
    ''' </summary>
    Private Sub OnListLoaded(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CategoryWorker.RunWorkerCompleted, StreamWorker.RunWorkerCompleted
        ' On failure the list keeps its previous items and the status shows the exception message.
        If e.Error IsNot Nothing Then
            TrySetStatusText(e.Error.Message)
            Return
        End If
        ' The completing worker's identity picks the target list, so both workers can share this
        ' handler.
        Dim list As ListView = If(sender Is CategoryWorker, CategoryListView, StreamListView)
        list.Items.Clear()
        list.Items.AddRange(CType(e.Result, ListViewItem()))
        TrySetStatusText(list.Items.Count & " entries")
    End Sub

    ''' <summary>
    ''' Plays the activated stream: {protocol}://{url}:{port}/{live|movie}/{user}/{pass}/{id}.{ext},
    ''' with the saved network cache when there is one.
    ''' </summary>
    Private Sub PlayStream(sender As Object, e As EventArgs) Handles StreamListView.ItemActivate
        ' ItemActivate only follows a selection, so index 0 is the activated item.
        Dim stream As Object = StreamListView.SelectedItems(0).Tag
        Dim extension As String = "ts"
        ' _apiEndpoint is also read by OnLengthChanged, OnSeekTrackMouseUp and UpdateTimeDisplay,
        ' so it changes their behaviour for the new stream.
        _apiEndpoint = "live"
        If TypeOf stream Is dictionary_VOD_Streams Then
            _apiEndpoint = "movie"
            extension = stream.container_extension
        End If
        ' For example, live stream 101 for user u with password p gives ".../live/u/p/101.ts".
        Dim address As String = ServerRoot() & _apiEndpoint & "/" & Credential("username") & "/" & Credential("password") & "/" & stream.stream_id & "." & extension
        StreamNameLabel.Text = stream.name
        ' An empty cache setting plays with the player's default caching. Otherwise the value is
        ' passed as a ":network-caching=" media option.
        If SystemHelpers.NetworkCache = "" Then
            VideoPlayer.Play(address)
        Else
            VideoPlayer.Play(address, ":network-caching=" & SystemHelpers.NetworkCache)
        End If
    End Sub

    ''' <summary>
    ''' Lists the player's audio and subtitle tracks, in the player's order, in the two combos.
    ''' </summary>
    Private Sub OnMediaPlaying(sender As Object, e As Vlc.DotNet.Core.VlcMediaPlayerPlayingEventArgs) Handles VideoPlayer.Playing
        AudioTracksComboBox.Items.Clear()
        ' The combos hold the track objects themselves and display their text. Keeping the order
        ' of All is what makes the index lookups in SelectAudioTrack and SelectSubtitleTrack line
        ' up.
        AudioTracksComboBox.Items.AddRange(VideoPlayer.Audio.Tracks.All.ToArray())
        SubtitleTracksComboBox.Items.Clear()
        SubtitleTracksComboBox.Items.AddRange(VideoPlayer.SubTitles.All.ToArray())
    End Sub

    ''' <summary>
    ''' The seek bar follows the player's time unless the user holds it.
    ''' </summary>
    Private Sub OnTimeChanged(sender As Object, e As Vlc.DotNet.Core.VlcMediaPlayerTimeChangedEventArgs) Handles VideoPlayer.TimeChanged
        If Not _isSeeking Then
            ' Clamping to Maximum keeps a time past the length set by OnLengthChanged from being
            ' assigned, because TrackBar rejects values outside Minimum..Maximum with
            ' ArgumentOutOfRangeException.
            SeekTrack.Value = CInt(Math.Min(e.NewTime, SeekTrack.Maximum))
        End If
    End Sub

End Class
