Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents ExpandPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents CategoryListView As ComponentOwl.BetterListView.BetterListView
    Friend WithEvents StreamListView As ComponentOwl.BetterListView.BetterListView
    Friend WithEvents PrimaryColumnHeader As ComponentOwl.BetterListView.BetterListViewColumnHeader
    Friend WithEvents SecondaryColumnHeader As ComponentOwl.BetterListView.BetterListViewColumnHeader
    Friend WithEvents StatusBar As DevComponents.DotNetBar.Metro.MetroStatusBar
    Friend WithEvents StatusLabel As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ProgressBar As DevComponents.DotNetBar.ProgressBarItem
    Friend WithEvents CategoryWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents IconImages As System.Windows.Forms.ImageList
    Friend WithEvents StreamWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ChannelIcons As System.Windows.Forms.ImageList
    Friend WithEvents LeftPanel As System.Windows.Forms.Panel
    Friend WithEvents VideoPanel As System.Windows.Forms.Panel
    Friend WithEvents VideoPlayer As Vlc.DotNet.Forms.VlcControl
    Friend WithEvents PlayBarPanel As DevComponents.DotNetBar.Ribbon.RibbonClientPanel
    Friend WithEvents PlayButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SymbolIndicator As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents VolumeTrack As Winamp.Components.WinampTrackBar
    Friend WithEvents SeekTrack As Winamp.Components.WinampTrackBar
    Friend WithEvents TimeLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents VolumeSymbol As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents AccountDetailsList As ComponentOwl.BetterListView.BetterListView
    Friend WithEvents ToolImages As System.Windows.Forms.ImageList
    Friend WithEvents PlayBarTimer As System.Windows.Forms.Timer
    Friend WithEvents StreamNameLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents PlayingStatusLabel As System.Windows.Forms.Label
    Friend WithEvents StreamPerformanceLabel As System.Windows.Forms.Label
    Friend WithEvents StreamStatusSymbol As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents StreamStatusProgressBar As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents AudioTrackPanel As System.Windows.Forms.Panel
    Friend WithEvents SubtitleLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents SoundTrackLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents SubtitleTracksComboBox As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents AudioTracksComboBox As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents StreamStatusPanel As System.Windows.Forms.Panel
    Friend WithEvents StreamDetailsLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents SecondDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents FirstDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents ThirdDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents FourthDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents FourthRadialMenuItem As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents StopRadialButton As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents SettingsRadialButton As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents SoundOnRadialButton As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents StreamReloadRadialButton As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents SoundOffRadialButton As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents PlayRadialButton As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents PauseRadialButton As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents ApplicationRadialMenu As DevComponents.DotNetBar.RadialMenu
    Friend WithEvents AccountDetailsPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents AccountDetailsLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents TvBottomPictureBox As PictureBox
    Friend WithEvents UpdateTimer As Timer
    Friend WithEvents AckTimer As Timer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.LeftPanel = New System.Windows.Forms.Panel()
        Me.CategoryListView = New ComponentOwl.BetterListView.BetterListView()
        Me.PrimaryColumnHeader = New ComponentOwl.BetterListView.BetterListViewColumnHeader()
        Me.StreamListView = New ComponentOwl.BetterListView.BetterListView()
        Me.SecondaryColumnHeader = New ComponentOwl.BetterListView.BetterListViewColumnHeader()
        Me.AccountDetailsList = New ComponentOwl.BetterListView.BetterListView()
        Me.VideoPanel = New System.Windows.Forms.Panel()
        Me.VideoPlayer = New Vlc.DotNet.Forms.VlcControl()
        Me.AudioTrackPanel = New System.Windows.Forms.Panel()
        Me.StreamNameLabel = New DevComponents.DotNetBar.LabelX()
        Me.AudioTracksComboBox = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.SubtitleTracksComboBox = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.PlayBarPanel = New DevComponents.DotNetBar.Ribbon.RibbonClientPanel()
        Me.PlayButton = New DevComponents.DotNetBar.ButtonX()
        Me.SeekTrack = New Winamp.Components.WinampTrackBar()
        Me.TimeLabel = New DevComponents.DotNetBar.LabelX()
        Me.VolumeSymbol = New DevComponents.DotNetBar.Controls.SymbolBox()
        Me.ApplicationRadialMenu = New DevComponents.DotNetBar.RadialMenu()
        Me.PlayRadialButton = New DevComponents.DotNetBar.RadialMenuItem()
        Me.PauseRadialButton = New DevComponents.DotNetBar.RadialMenuItem()
        Me.StopRadialButton = New DevComponents.DotNetBar.RadialMenuItem()
        Me.SoundOnRadialButton = New DevComponents.DotNetBar.RadialMenuItem()
        Me.SoundOffRadialButton = New DevComponents.DotNetBar.RadialMenuItem()
        Me.SettingsRadialButton = New DevComponents.DotNetBar.RadialMenuItem()
        Me.StreamStatusPanel = New System.Windows.Forms.Panel()
        Me.StreamStatusSymbol = New DevComponents.DotNetBar.Controls.SymbolBox()
        Me.StreamPerformanceLabel = New System.Windows.Forms.Label()
        Me.StreamStatusProgressBar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.PlayingStatusLabel = New System.Windows.Forms.Label()
        Me.StreamDetailsLabel = New DevComponents.DotNetBar.LabelX()
        Me.StatusBar = New DevComponents.DotNetBar.Metro.MetroStatusBar()
        Me.StatusLabel = New DevComponents.DotNetBar.LabelItem()
        Me.CategoryWorker = New System.ComponentModel.BackgroundWorker()
        Me.StreamWorker = New System.ComponentModel.BackgroundWorker()
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me._components)
        Me.PlayBarTimer = New System.Windows.Forms.Timer(Me._components)
        Me.LeftPanel.SuspendLayout()
        Me.VideoPanel.SuspendLayout()
        Me.AudioTrackPanel.SuspendLayout()
        Me.PlayBarPanel.SuspendLayout()
        Me.StreamStatusPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'LeftPanel
        '
        Me.LeftPanel.Controls.Add(Me.StreamListView)
        Me.LeftPanel.Controls.Add(Me.CategoryListView)
        Me.LeftPanel.Controls.Add(Me.AccountDetailsList)
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(300, 600)
        '
        'CategoryListView
        '
        Me.CategoryListView.Columns.Add(Me.PrimaryColumnHeader)
        Me.CategoryListView.Dock = System.Windows.Forms.DockStyle.Top
        Me.CategoryListView.Name = "CategoryListView"
        Me.CategoryListView.Size = New System.Drawing.Size(300, 200)
        Me.PrimaryColumnHeader.Text = "Categories"
        Me.PrimaryColumnHeader.Width = 280
        '
        'StreamListView
        '
        Me.StreamListView.Columns.Add(Me.SecondaryColumnHeader)
        Me.StreamListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StreamListView.Name = "StreamListView"
        Me.SecondaryColumnHeader.Text = "Streams"
        Me.SecondaryColumnHeader.Width = 280
        '
        'AccountDetailsList
        '
        Me.AccountDetailsList.Columns.Add("", 110)
        Me.AccountDetailsList.Columns.Add("", 170)
        Me.AccountDetailsList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AccountDetailsList.Name = "AccountDetailsList"
        Me.AccountDetailsList.Size = New System.Drawing.Size(300, 190)
        '
        'VideoPanel
        '
        Me.VideoPanel.BackColor = System.Drawing.Color.Black
        Me.VideoPanel.Controls.Add(Me.StreamStatusPanel)
        Me.VideoPanel.Controls.Add(Me.VideoPlayer)
        Me.VideoPanel.Controls.Add(Me.PlayBarPanel)
        Me.VideoPanel.Controls.Add(Me.AudioTrackPanel)
        Me.VideoPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoPanel.Name = "VideoPanel"
        '
        'VideoPlayer
        '
        Me.VideoPlayer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VideoPlayer.Name = "VideoPlayer"
        '
        'AudioTrackPanel
        '
        Me.AudioTrackPanel.BackColor = System.Drawing.Color.White
        Me.AudioTrackPanel.Controls.Add(Me.StreamNameLabel)
        Me.AudioTrackPanel.Controls.Add(Me.AudioTracksComboBox)
        Me.AudioTrackPanel.Controls.Add(Me.SubtitleTracksComboBox)
        Me.AudioTrackPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.AudioTrackPanel.Name = "AudioTrackPanel"
        Me.AudioTrackPanel.Size = New System.Drawing.Size(600, 30)
        '
        'StreamNameLabel
        '
        Me.StreamNameLabel.Location = New System.Drawing.Point(6, 4)
        Me.StreamNameLabel.Name = "StreamNameLabel"
        Me.StreamNameLabel.Size = New System.Drawing.Size(220, 22)
        '
        'AudioTracksComboBox
        '
        Me.AudioTracksComboBox.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.AudioTracksComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AudioTracksComboBox.Location = New System.Drawing.Point(232, 4)
        Me.AudioTracksComboBox.Name = "AudioTracksComboBox"
        Me.AudioTracksComboBox.Size = New System.Drawing.Size(180, 22)
        '
        'SubtitleTracksComboBox
        '
        Me.SubtitleTracksComboBox.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.SubtitleTracksComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubtitleTracksComboBox.Location = New System.Drawing.Point(416, 4)
        Me.SubtitleTracksComboBox.Name = "SubtitleTracksComboBox"
        Me.SubtitleTracksComboBox.Size = New System.Drawing.Size(180, 22)
        '
        'PlayBarPanel
        '
        Me.PlayBarPanel.BackColor = System.Drawing.Color.White
        Me.PlayBarPanel.Controls.Add(Me.PlayButton)
        Me.PlayBarPanel.Controls.Add(Me.SeekTrack)
        Me.PlayBarPanel.Controls.Add(Me.TimeLabel)
        Me.PlayBarPanel.Controls.Add(Me.VolumeSymbol)
        Me.PlayBarPanel.Controls.Add(Me.ApplicationRadialMenu)
        Me.PlayBarPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PlayBarPanel.Name = "PlayBarPanel"
        Me.PlayBarPanel.Size = New System.Drawing.Size(600, 44)
        '
        'PlayButton
        '
        Me.PlayButton.Location = New System.Drawing.Point(4, 4)
        Me.PlayButton.Name = "PlayButton"
        Me.PlayButton.Size = New System.Drawing.Size(40, 36)
        '
        'SeekTrack
        '
        Me.SeekTrack.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.SeekTrack.Location = New System.Drawing.Point(48, 4)
        Me.SeekTrack.Name = "SeekTrack"
        Me.SeekTrack.Size = New System.Drawing.Size(340, 36)
        '
        'TimeLabel
        '
        Me.TimeLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.TimeLabel.Location = New System.Drawing.Point(392, 10)
        Me.TimeLabel.Name = "TimeLabel"
        Me.TimeLabel.Size = New System.Drawing.Size(130, 22)
        '
        'VolumeSymbol
        '
        Me.VolumeSymbol.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.VolumeSymbol.Location = New System.Drawing.Point(526, 8)
        Me.VolumeSymbol.Name = "VolumeSymbol"
        Me.VolumeSymbol.Size = New System.Drawing.Size(28, 28)
        '
        'ApplicationRadialMenu
        '
        Me.ApplicationRadialMenu.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ApplicationRadialMenu.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.PlayRadialButton, Me.PauseRadialButton, Me.StopRadialButton, Me.SoundOnRadialButton, Me.SoundOffRadialButton, Me.SettingsRadialButton})
        Me.ApplicationRadialMenu.Location = New System.Drawing.Point(558, 4)
        Me.ApplicationRadialMenu.Name = "ApplicationRadialMenu"
        Me.ApplicationRadialMenu.Size = New System.Drawing.Size(36, 36)
        Me.PlayRadialButton.Text = "Play"
        Me.PauseRadialButton.Text = "Pause"
        Me.StopRadialButton.Text = "Stop"
        Me.SoundOnRadialButton.Text = "Sound on"
        Me.SoundOffRadialButton.Text = "Sound off"
        Me.SettingsRadialButton.Text = "Settings"
        '
        'StreamStatusPanel
        '
        Me.StreamStatusPanel.BackColor = System.Drawing.Color.White
        Me.StreamStatusPanel.Controls.Add(Me.StreamStatusSymbol)
        Me.StreamStatusPanel.Controls.Add(Me.StreamPerformanceLabel)
        Me.StreamStatusPanel.Controls.Add(Me.StreamStatusProgressBar)
        Me.StreamStatusPanel.Controls.Add(Me.PlayingStatusLabel)
        Me.StreamStatusPanel.Controls.Add(Me.StreamDetailsLabel)
        Me.StreamStatusPanel.Name = "StreamStatusPanel"
        Me.StreamStatusPanel.Size = New System.Drawing.Size(240, 130)
        Me.StreamStatusSymbol.Location = New System.Drawing.Point(104, 4)
        Me.StreamStatusSymbol.Size = New System.Drawing.Size(32, 32)
        Me.StreamPerformanceLabel.Location = New System.Drawing.Point(8, 40)
        Me.StreamPerformanceLabel.Size = New System.Drawing.Size(224, 20)
        Me.StreamStatusProgressBar.Location = New System.Drawing.Point(8, 62)
        Me.StreamStatusProgressBar.Size = New System.Drawing.Size(224, 10)
        Me.PlayingStatusLabel.Location = New System.Drawing.Point(8, 76)
        Me.PlayingStatusLabel.Size = New System.Drawing.Size(224, 20)
        Me.StreamDetailsLabel.Location = New System.Drawing.Point(8, 100)
        Me.StreamDetailsLabel.Size = New System.Drawing.Size(224, 22)
        '
        'StatusBar
        '
        Me.StatusBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusBar.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.StatusLabel})
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(1000, 22)
        Me.StatusLabel.Name = "StatusLabel"
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Enabled = True
        Me.UpdateTimer.Interval = 1000
        '
        'frm_Main
        '
        Me.ClientSize = New System.Drawing.Size(1000, 622)
        Me.Controls.Add(Me.VideoPanel)
        Me.Controls.Add(Me.LeftPanel)
        Me.Controls.Add(Me.StatusBar)
        Me.Name = "frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IPTV Player"
        Me.LeftPanel.ResumeLayout(False)
        Me.VideoPanel.ResumeLayout(False)
        Me.AudioTrackPanel.ResumeLayout(False)
        Me.PlayBarPanel.ResumeLayout(False)
        Me.StreamStatusPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
