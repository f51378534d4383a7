Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents ExpandPanel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents MainListView As ComponentOwl.BetterListView.BetterListView
    Friend WithEvents SecondaryListView As ComponentOwl.BetterListView.BetterListView
    Friend WithEvents PrimaryColumnHeader As ComponentOwl.BetterListView.BetterListViewColumnHeader
    Friend WithEvents SecondaryColumnHeader As ComponentOwl.BetterListView.BetterListViewColumnHeader
    Friend WithEvents StatusBar As DevComponents.DotNetBar.Metro.MetroStatusBar
    Friend WithEvents StatusLabel As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ProgressBar As DevComponents.DotNetBar.ProgressBarItem
    Friend WithEvents MainWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents IconImages As System.Windows.Forms.ImageList
    Friend WithEvents LoadWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ChannelIcons As System.Windows.Forms.ImageList
    Friend WithEvents LeftPanel As System.Windows.Forms.Panel
    Friend WithEvents RightPanel As System.Windows.Forms.Panel
    Friend WithEvents VideoPlayer As Vlc.DotNet.Forms.VlcControl
    Friend WithEvents RibbonPanel As DevComponents.DotNetBar.Ribbon.RibbonClientPanel
    Friend WithEvents PlayButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SymbolIndicator As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents VolumeTrack As Winamp.Components.WinampTrackBar
    Friend WithEvents SeekTrack As Winamp.Components.WinampTrackBar
    Friend WithEvents TimeLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents StateSymbol As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents ChannelList As ComponentOwl.BetterListView.BetterListView
    Friend WithEvents ToolImages As System.Windows.Forms.ImageList
    Friend WithEvents UpdateTimer2 As System.Windows.Forms.Timer
    Friend WithEvents InfoLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents StatusText As System.Windows.Forms.Label
End Class
