Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports Vlc.DotNet.Core
Imports Vlc.DotNet.Forms
Imports Winamp.Components

' The holder classes: each one call, as its call sites in SystemHelpers.vb and frm_Main.2.vb use it.

Friend NotInheritable Class InstanceHolder002
    Public Shared Function c57df9e8b12aa3c215f0bfcb6d14ecf0f() As String
        Return Environment.MachineName
    End Function
End Class

Friend NotInheritable Class InstanceHolder089
    Public Shared Function c7a49ebb4a6fba060d77d37d8381b2372(ByVal text As String) As String
        Return Singletons.SystemHelpers.ComputeMd5Hash(text)
    End Function
End Class

Friend NotInheritable Class SingletonHolder049
    Public Shared Function c57df9e8b12aa3c215f0bfcb6d14ecf0f() As System.Text.Encoding
        Return System.Text.Encoding.UTF8
    End Function
End Class

Friend NotInheritable Class SingletonHolder0972
    Public Shared Function c57df9e8b12aa3c215f0bfcb6d14ecf0f(ByVal text As String) As UInteger
        Return CUInt(Val(text))
    End Function
End Class

Friend NotInheritable Class InstanceHolder016
    Public Shared Function c57df9e8b12aa3c215f0bfcb6d14ecf0f(ByVal language As Integer, ByVal row As UInteger) As Object
        Return cls_Language.xTranslate(language, row)
    End Function
End Class

Friend NotInheritable Class InstanceHolderFour
    Public Shared Function c57df9e8b12aa3c215f0bfcb6d14ecf0f(ByVal value As Object) As String
        Return CStr(value)
    End Function
End Class

Friend NotInheritable Class SingletonHolder070
    Public Shared Sub Invoke(ByVal target As SymbolBox, ByVal symbol As String)
        target.Symbol = symbol
    End Sub
End Class

Friend NotInheritable Class SingletonHolder1102
    Public Shared Function Run(ByVal code As Integer) As String
        Return ChrW(code)
    End Function
End Class

Friend NotInheritable Class InstanceHolder0682
    Public Shared Sub Invoke(ByVal target As Label, ByVal text As String)
        target.Text = text
    End Sub
End Class

Friend NotInheritable Class JadeQuartzHolder
    Public Shared Sub Invoke(ByVal target As ProgressBarX, ByVal value As Integer)
        target.Value = value
    End Sub
End Class

Friend NotInheritable Class InstanceHolder100
    Public Shared Sub Invoke(ByVal target As ButtonX, ByVal tag As Object)
        target.Tag = tag
    End Sub
End Class

Friend NotInheritable Class SharedHolder127
    Public Shared Function Invoke(ByVal target As ButtonX) As Object
        Return target.Tag
    End Function
End Class

Friend NotInheritable Class SingletonHolder057
    Public Shared Sub Invoke(ByVal target As ButtonX, ByVal symbol As String)
        target.Symbol = symbol
    End Sub
End Class

Friend NotInheritable Class InstanceHolder0492
    Public Shared Sub Invoke(ByVal target As ButtonX, ByVal image As Image)
        target.Image = image
    End Sub
End Class

Friend NotInheritable Class SingletonHolder075
    Public Shared Function Run() As Image
        Return My.Resources.PlayButtonPressed
    End Function
End Class

Friend NotInheritable Class InstanceHolder125
    Public Shared Function Run() As Image
        Return My.Resources.PlayButtonNormal
    End Function
End Class

Friend NotInheritable Class AmberPebbleHolder
    Public Shared Sub Invoke(ByVal target As WinampTrackBar, ByVal value As Integer)
        target.Value = value
    End Sub
End Class

Friend NotInheritable Class SingletonHolder063
    Public Shared Function Invoke(ByVal target As WinampTrackBar) As Integer
        Return target.Value
    End Function
End Class

Friend NotInheritable Class InstanceHolderEighteen
    Public Shared Sub Invoke(ByVal target As WinampTrackBar, ByVal maximum As Integer)
        target.Maximum = maximum
    End Sub
End Class

Friend NotInheritable Class SingletonHolder085
    Public Shared Sub Invoke(ByVal target As LabelX, ByVal text As String)
        target.Text = text
    End Sub
End Class

Friend NotInheritable Class SingletonHolder053
    Public Shared Function Run(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Boolean
        Return CompilerServices.Operators.ConditionalCompareObjectEqual(left, right, textCompare)
    End Function
End Class

Friend NotInheritable Class SingletonHolder054
    Public Shared Function Run(ByVal left As String, ByVal right As String, ByVal textCompare As Boolean) As Integer
        Return CompilerServices.Operators.CompareString(left, right, textCompare)
    End Function
End Class

Friend NotInheritable Class SharedHolder032
    Public Shared Sub Invoke(ByVal player As VlcControl)
        player.Play()
    End Sub
End Class

Friend NotInheritable Class SharedHolder088
    Public Shared Sub Invoke(ByVal player As VlcControl)
        player.Pause()
    End Sub
End Class

Friend NotInheritable Class InstanceHolder088
    Public Shared Sub Invoke(ByVal player As VlcControl)
        player.Stop()
    End Sub
End Class

Friend NotInheritable Class AmberHarborHolder
    Public Shared Function Invoke(ByVal player As VlcControl) As LibVLCSharp.Shared.MediaPlayer
        Return player.VlcMediaPlayer
    End Function
End Class

Friend NotInheritable Class InstanceHolder106
    Public Shared Function Invoke(ByVal media As LibVLCSharp.Shared.MediaPlayer) As Long
        Return media.Length
    End Function
End Class

Friend NotInheritable Class AmberNectarHolder
    Public Shared Sub Invoke(ByVal player As VlcControl, ByVal time As Long)
        player.Time = time
    End Sub
End Class

Friend NotInheritable Class AzurePebbleHolder
    Public Shared Function Invoke(ByVal player As VlcControl) As AudioManagement
        Return player.Audio
    End Function
End Class

Friend NotInheritable Class SingletonHolder144
    Public Shared Function Invoke(ByVal audio As AudioManagement) As TracksManagement
        Return audio.Tracks
    End Function
End Class

Friend NotInheritable Class AzureMeadowHolder
    Public Shared Function Invoke(ByVal player As VlcControl) As TracksManagement
        Return player.SubTitles
    End Function
End Class

Friend NotInheritable Class SharedHolder064
    Public Shared Function Invoke(ByVal manager As TracksManagement) As IEnumerable(Of TrackDescription)
        Return manager.All
    End Function
End Class

Friend NotInheritable Class SharedHolder059
    Public Shared Sub Invoke(ByVal manager As TracksManagement, ByVal track As TrackDescription)
        manager.Current = track
    End Sub
End Class

Friend NotInheritable Class InstanceHolder0032
    Public Shared Function Invoke(Of T)(ByVal list As IList(Of T), ByVal index As Integer) As T
        Return list(index)
    End Function
End Class

Friend NotInheritable Class InstanceHolderThirteen
    Public Shared Function Invoke(ByVal target As ComboBoxEx) As Integer
        Return target.SelectedIndex
    End Function
End Class

Friend NotInheritable Class InstanceHolder079
    Public Shared Sub Invoke(ByVal audio As AudioManagement, ByVal mute As Boolean)
        audio.IsMute = mute
    End Sub
End Class

Friend NotInheritable Class InstanceHolder1102
    Public Shared Function Run(ByVal milliseconds As Double) As TimeSpan
        Return TimeSpan.FromMilliseconds(milliseconds)
    End Function
End Class

Friend NotInheritable Class SingletonHolder0632
    Public Shared Function Run(ByVal time As TimeSpan, ByVal format As String) As String
        Return time.ToString(format)
    End Function
End Class

Friend NotInheritable Class InstanceHolder046
    Public Shared Function Run(ByVal first As String, ByVal second As String) As String
        Return first & second
    End Function
End Class

Friend NotInheritable Class SharedHolder134
    Public Shared Function Invoke(ByVal dialog As Form) As DialogResult
        Return dialog.ShowDialog()
    End Function
End Class

Friend NotInheritable Class SingletonHolder031
    Public Shared Sub Invoke(ByVal e As VlcLibDirectoryNeededEventArgs, ByVal folder As IO.DirectoryInfo)
        e.VlcLibDirectory = folder
    End Sub
End Class

Friend NotInheritable Class InstanceHolder1242
    Public Shared Function Run(ByVal path As String) As IO.DirectoryInfo
        Return New IO.DirectoryInfo(path)
    End Function
End Class

Friend NotInheritable Class InstanceHolder0582
    Public Shared Function Run() As String
        Return Application.StartupPath
    End Function
End Class

Friend NotInheritable Class SharedHolder010
    Public Shared Sub Invoke(ByVal target As LabelItem)
        target.Refresh()
    End Sub
End Class

Friend NotInheritable Class SharedHolder021
    Public Shared Sub Invoke(ByVal target As LabelItem, ByVal text As String)
        target.Text = text
    End Sub
End Class

Friend NotInheritable Class SingletonHolder1202
    Public Shared Function Run() As Point
        Return Cursor.Position
    End Function
End Class

Friend NotInheritable Class SingletonHolder145
    Public Shared Function Invoke(ByVal target As Ribbon.RibbonClientPanel) As Boolean
        Return target.Visible
    End Function
End Class

Friend NotInheritable Class JadeLanternHolder
    Public Shared Sub Invoke(ByVal target As Ribbon.RibbonClientPanel, ByVal visible As Boolean)
        target.Visible = visible
    End Sub
End Class

Friend NotInheritable Class SingletonHolder116
    Public Shared Sub Invoke(ByVal target As Timer)
        target.Start()
    End Sub
End Class

Friend NotInheritable Class DialogHolder
    Public Shared ReadOnly Instance As New DialogHolder

    ''' <summary>
    ''' The settings window's default instance.
    ''' </summary>
    Public ReadOnly Property OpenDialog As frm_Settings
        Get
            Return My.Forms.frm_Settings
        End Get
    End Property
End Class
