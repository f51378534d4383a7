' Defines the designer half of the main window. It declares the controls for category and stream
' lists, a VLC video panel with play bar, volume and timeline sliders, audio and subtitle track
' pickers, an account details list, a status bar and a radial menu, plus private fields that hold
' state between events. The constructor builds every control through InitializeComponent. Dispose
' releases the component container first and then the base form.
Imports Newtonsoft.Json.Linq
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' form's window and base resources are still released.
        Try
            ' disposing is False on the finalizer path, where other managed objects may already be
            ' finalized, so the container is only touched when it is True.
            If disposing Then
                ' _components stays Nothing if it was never assigned, and this check avoids a
                ' NullReferenceException in that case.
                If (_components IsNot Nothing) Then
                    ' Disposing the container also disposes each component registered in it, which
                    ' covers non-control components that Controls collection disposal would not
                    ' reach.
                    _components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls' events with Handles clauses.
    ''' Reassigning a field moves those bindings to the new instance.
    ''' </summary>
    Friend WithEvents categories_Panel As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents lv_Categories As ComponentOwl.BetterListView.BetterListView
    Friend WithEvents lv_Streams As ComponentOwl.BetterListView.BetterListView
    Friend WithEvents BetterListViewColumnHeader3 As ComponentOwl.BetterListView.BetterListViewColumnHeader
    Friend WithEvents BetterListViewColumnHeader4 As ComponentOwl.BetterListView.BetterListViewColumnHeader
    Friend WithEvents stb_Main As DevComponents.DotNetBar.Metro.MetroStatusBar
    Friend WithEvents lbl_Main_Status As DevComponents.DotNetBar.LabelItem
    Friend WithEvents pb_Main_Status As DevComponents.DotNetBar.ProgressBarItem
    ''' <summary>
    ''' BackgroundWorker runs DoWork off the UI thread, so that handler must not touch controls.
    ''' ProgressChanged and RunWorkerCompleted are raised on the UI thread when the worker is
    ''' started from it.
    ''' </summary>
    Friend WithEvents bg_Categories As System.ComponentModel.BackgroundWorker
    Friend WithEvents img_lv_Categories As System.Windows.Forms.ImageList
    Friend WithEvents bg_Streams As System.ComponentModel.BackgroundWorker
    Friend WithEvents img_lv_Streams As System.Windows.Forms.ImageList
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents panel_Video As System.Windows.Forms.Panel
    Friend WithEvents vlc_Control As Vlc.DotNet.Forms.VlcControl
    Friend WithEvents rcp_Play_Bar As DevComponents.DotNetBar.Ribbon.RibbonClientPanel
    Friend WithEvents btn_Play_Pause As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_Toogle_Full_Screen As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents wtb_Volume As Winamp.Components.WinampTrackBar
    Friend WithEvents tb_Time_Line As Winamp.Components.WinampTrackBar
    Friend WithEvents lb_Stream_Time As DevComponents.DotNetBar.LabelX
    Friend WithEvents slider_Volume_Icon As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents lv_Account_Details As ComponentOwl.BetterListView.BetterListView
    Friend WithEvents img_Account As System.Windows.Forms.ImageList
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update controls
    ''' directly. A long handler will stall the window.
    ''' </summary>
    Friend WithEvents tmr_Play_Bar As System.Windows.Forms.Timer
    Friend WithEvents lbl_Stream_Display_Name As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_Stream_Playing_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Stream_Performance As System.Windows.Forms.Label
    Friend WithEvents sb_Stream_Status As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents pb_Stream_Status As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents panel_audio_track As System.Windows.Forms.Panel
    Friend WithEvents lbl_Subtitle As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_Sound_Track As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmb_Subtitle_Tracks As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmb_Audio_Tracks As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents panel_Stream_Status As System.Windows.Forms.Panel
    Friend WithEvents lbl_Stream_Details As DevComponents.DotNetBar.LabelX
    Friend WithEvents DockSite2 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite1 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite3 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite4 As DevComponents.DotNetBar.DockSite
    Friend WithEvents RadialMenuItem4 As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents r_btn_Stop As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents r_btn_Settings As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents r_btn_Sound_On As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents r_btn_Stream_Reload As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents r_btn_Sound_Off As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents r_btn_Oynat As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents r_btn_Pause As DevComponents.DotNetBar.RadialMenuItem
    Friend WithEvents r_Application_Menu As DevComponents.DotNetBar.RadialMenu
    Friend WithEvents panel_Account_Details As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lbl_Account_Details As DevComponents.DotNetBar.LabelX
    Friend WithEvents pb_TV_Buttom As System.Windows.Forms.PictureBox
    Friend WithEvents tmr_Update As System.Windows.Forms.Timer
    Friend WithEvents tmr_Ack As System.Windows.Forms.Timer

    ''' <summary>
    ''' These fields start at their type defaults: False, 0, or Nothing. _lastUpdateTime starts at
    ''' DateTime.MinValue until it is assigned.
    ''' </summary>
    Private _isLoading As Boolean
    Private _selectedCategoryIndex As Integer
    Private _selectedStreamIndex As Integer
    Private _retryCount As Integer
    Private _updateCounter As Integer
    Private _ackCounter As Integer
    Private _volumeLevel As Integer
    Private _timeLinePosition As Integer
    Private _reloadCount As Integer
    Private _lastUpdateTime As DateTime
    Private _savedPosition As Integer
    Private _currentStreamName As String
    Private _isSeeking As Boolean
    Private _isMuted As Boolean
    Private _audioTracksLoaded As Boolean
    Private _isAckReceived As Boolean
    ''' <summary>
    ''' _apiEndpoint is the only string given an initial value, so it is never Nothing before its
    ''' first assignment, unlike _currentStreamName.
    ''' </summary>
    Private _apiEndpoint As String = ""
    Private _isStreamsLoading As Boolean
    ''' <summary>
    ''' _accountJson is Nothing until it is assigned, so any read of it needs a Nothing check first.
    ''' </summary>
    Private _accountJson As JObject
    Private _isFormReady As Boolean

    ''' <summary>
    ''' InitializeComponent must run before any control field is used. Until then every WithEvents
    ''' field is Nothing, and handler bindings attach only when the fields are assigned.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

End Class
