Imports Vlc.DotNet.Core

''' <summary>
''' Each test opens a fresh main window signed in as demo/demo. It then waits for the category list
''' to fill, since that happens after Show returns. The category, stream and track names the tests
''' expect come from the test server's data.
''' </summary>
Public Class MainTests
    Private Shared Function OpenMain() As frm_Main
        StartFresh()
        Dim form As New frm_Main(SignIn("demo", "demo"))
        form.Show()
        WaitFor(Function() form.CategoryListView.Items.Count > 0, "the categories")
        Return form
    End Function

    Private Shared Sub Choose(list As ListView, text As String)
        list.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = text).Selected = True
    End Sub

    Private Shared Sub Play(form As frm_Main, category As String, stream As String)
        Choose(form.CategoryListView, category)
        WaitFor(Function() form.StreamListView.Items.Cast(Of ListViewItem)().Any(Function(i) i.Text = stream), "the streams")
        Choose(form.StreamListView, stream)
        Raise(form.StreamListView, "OnItemActivate", EventArgs.Empty)
        ' Playback counts as started once the seek bar's Value rises above zero.
        WaitFor(Function() form.SeekTrack.Value > 0, "playback")
    End Sub

    <Fact>
    Public Sub CategoriesAndAccountDetailsShowOnOpen()
        Using form As frm_Main = OpenMain()
            Assert.Equal({"News", "Sports", "Movies", "Cartoons"}, form.CategoryListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            Dim details = form.AccountDetailsList.Items.Cast(Of ListViewItem)().ToDictionary(Function(i) i.Text, Function(i) i.SubItems(1).Text)
            Assert.Equal("demo", details("username"))
            ' The expected text is built with SystemHelpers.ToDate from the raw seconds string, so
            ' the test matches whatever date format the form uses.
            Assert.Equal(SystemHelpers.ToDate("2082758400").ToString(), details("exp_date"))
        End Using
    End Sub

    <Fact>
    Public Sub ChosenCategoryListsItsStreams()
        Using form As frm_Main = OpenMain()
            Choose(form.CategoryListView, "Sports")
            WaitFor(Function() form.StreamListView.Items.Count = 2, "the streams")
            Assert.Equal({"Test Sports One", "Test Sports Two"}, form.StreamListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        End Using
    End Sub

    <Fact>
    Public Sub ActivatedStreamPlays()
        Using form As frm_Main = OpenMain()
            Play(form, "Movies", "Test Movie One")
            ' The MRL follows the file route /movie/USER/PASS/ID.EXT. Here that is stream 1001
            ' with its mp4 extension, signed in as demo/demo.
            Assert.EndsWith("/movie/demo/demo/1001.mp4", form.VideoPlayer.VlcMediaPlayer.Media.Mrl)
            Assert.Equal("Test Movie One", form.StreamNameLabel.Text)
            Assert.InRange(form.SeekTrack.Maximum, 4500, 5500)
            Dim shown As String = form.TimeLabel.Text
            WaitFor(Function() form.TimeLabel.Text <> shown, "the time label to move")
        End Using
    End Sub

    <Fact>
    Public Sub StopResetsThePlaybackControls()
        Using form As frm_Main = OpenMain()
            Play(form, "Movies", "Test Movie Two")
            form.StopRadialButton.RaiseClick()
            ' The reset is waited for rather than asserted at once, because it may arrive after
            ' RaiseClick returns. Both the seek bar and the performance label must be back to
            ' their idle values.
            WaitFor(Function() form.SeekTrack.Value = 0 AndAlso form.StreamPerformanceLabel.Text = SystemHelpers.Translate(Nothing), "the reset")
        End Using
    End Sub

    <Fact>
    Public Sub ChosenAudioTrackIsPlayed()
        Using form As frm_Main = OpenMain()
            Play(form, "Cartoons", "Test Cartoon Two (2 audio + subs)")
            Dim combo As ComboBox = form.AudioTracksComboBox
            ' There are three entries for two audio tracks, because LibVLC lists a Disable entry
            ' first. Index 2 is therefore the second real track, and its ID must become the
            ' player's AudioTrack.
            Assert.Equal(3, combo.Items.Count)
            combo.SelectedIndex = 2
            Assert.Equal(CType(combo.Items(2), TrackDescription).ID, form.VideoPlayer.VlcMediaPlayer.AudioTrack)
        End Using
    End Sub
End Class
