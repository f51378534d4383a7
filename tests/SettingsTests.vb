''' <summary>
''' Checks that a network cache time set on the settings form is saved, reloaded by
''' SystemHelpers.Initialize and shown by a new form. StartFresh first points the settings file at
''' an empty temporary folder, and the default folder is only compared, not written.
''' </summary>
Public Class SettingsTests
    <Fact>
    Public Sub SavedCacheIsWrittenReadBackAndShown()
        StartFresh()
        Assert.Equal(SystemHelpers.AppDataFolder, IO.Path.GetDirectoryName(DefaultSettingsFolder))
        ' The save button confirms with a message box; close it as a user would.
        Using closer As New Timer With {.Interval = 100, .Enabled = True}
            ' The filter leaves the settings form open while each tick closes every other open
            ' form.
            AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f IsNot frm_Settings).ToList().ForEach(Sub(f) f.Close())
            Using form As New frm_Settings()
                form.Show()
                form._sd_Cache.Value = 30
                Assert.Equal("30 Seconds", form._sd_Cache.Text)
                form._btn_Cache.PerformClick()
            End Using
        End Using
        ' Clearing the value first means the check below passes only if Initialize reloads it from
        ' the saved file.
        SystemHelpers.NetworkCache = Nothing
        SystemHelpers.Initialize()
        ' The 30 seconds from the slider are stored as 30000, in milliseconds.
        Assert.Equal("30000", SystemHelpers.NetworkCache)
        Using form As New frm_Settings()
            form.Show()
            Assert.Equal(30, form._sd_Cache.Value)
        End Using
    End Sub
End Class
