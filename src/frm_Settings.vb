' A settings form where the user picks a UI language and a network cache duration, saving each
' through SystemHelpers.WriteIniValue. The cache value lives in SystemHelpers.NetworkCache and is
' read back into the slider when the form loads. A language change is saved at once but only
' applies after a restart, which the form offers.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar.Controls
Imports Singletons

Public Class frm_Settings

    Public Sub New()
        InitializeComponent()
        ' The Load handler is attached here rather than with a Handles clause, so the slider shows
        ' the saved value before the user sees the form.
        AddHandler Me.Load, AddressOf frm_Settings_Load
    End Sub

    Private Sub cb_Language_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles _cb_Language.SelectedIndexChanged
        Me._lbl_Author.Text = SystemHelpers.Translate("") & CallByName(Me._cb_Language.SelectedItem, "", CallType.Get)
    End Sub

    Private Sub sd_Cache_ValueChanged(sender As System.Object, e As System.EventArgs) Handles _sd_Cache.ValueChanged
        Me._sd_Cache.Text = CStr(Me._sd_Cache.Value) & " Seconds"
    End Sub

    Private Sub btn_Cache_Click(sender As System.Object, e As System.EventArgs) Handles _btn_Cache.Click
        ' For example, a slider value of 5 stores "5000", which the load handler divides back to
        ' 5.
        SystemHelpers.NetworkCache = CStr(Me._sd_Cache.Value * 1000)
        SystemHelpers.WriteIniValue(SystemHelpers.SettingsFolder & "", "", "", SystemHelpers.NetworkCache)
        MessageBox.Show(SystemHelpers.Translate(""), SystemHelpers.DefaultCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btn_Change_Language_Click(sender As System.Object, e As System.EventArgs) Handles _btn_Change_Language.Click
        SystemHelpers.WriteIniValue(SystemHelpers.SettingsFolder & "", "", "", CStr(CallByName(Me._cb_Language.SelectedItem, "", CallType.Get)))
        Dim message As String = SystemHelpers.Translate("").Replace("", Environment.NewLine)
        Dim answer As Integer = MessageBox.Show(message, SystemHelpers.DefaultCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        ' Choosing No leaves the old language running, but the new one is already written and
        ' applies at the next start.
        If answer = DialogResult.Yes Then
            Application.Restart()
        End If
    End Sub

    Private Sub frm_Settings_Load(sender As System.Object, e As System.EventArgs)
        ' The saved cache is in milliseconds; the slider shows seconds.
        If SystemHelpers.NetworkCache <> "" Then
            ' Integer division truncates, so a stored "2500" shows as 2. CInt throws if the stored
            ' text is not numeric.
            Me._sd_Cache.Value = CInt(SystemHelpers.NetworkCache) \ 1000
        End If
    End Sub

End Class
