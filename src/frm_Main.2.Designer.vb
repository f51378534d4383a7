Partial Class frm_Main
    Inherits System.Windows.Forms.Form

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
End Class
