' Stand-in for the Winamp-style track bar control (Winamp.Components.WinampTrackBar): a plain
' WinForms TrackBar without tick marks whose height follows the designer's Size.
Namespace Winamp.Components
    Public Class WinampTrackBar
        Inherits TrackBar
        Public Sub New()
            AutoSize = False
            TickStyle = TickStyle.None
        End Sub
    End Class
End Namespace
