''' <summary>
''' Checks SystemHelpers' text lookup and timestamp conversion. Translate runs under LanguageId 1,
''' with an empty key and a key that throws IndexOutOfRangeException, and Finally restores
''' LanguageId 0; ToDate's expected local times hold only under the stated time zone.
''' </summary>
Public Class SystemHelpersTests
    <Fact>
    Public Sub TranslateReadsTheTextTableInTheChosenLanguage()
        SystemHelpers.LanguageId = 1
        Try
            Assert.Equal("Empty name", SystemHelpers.Translate("9"))
            Assert.Equal("Playlist", SystemHelpers.Translate(""))
            Assert.Equal("Playlist", SystemHelpers.Translate("PageTitle"))
            Assert.Throws(Of IndexOutOfRangeException)(Function() SystemHelpers.Translate("113"))
        Finally
            SystemHelpers.LanguageId = 0
        End Try
    End Sub

    ''' <summary>
    ''' Run under TZ=Europe/Berlin (the README's test command sets it).
    ''' </summary>
    <Fact>
    Public Sub ToDateAddsOneHourInSummerTime()
        Assert.Equal(#1/1/2024#, SystemHelpers.ToDate("1704067200"))
        Assert.Equal(#7/1/2024 1:00:00 AM#, SystemHelpers.ToDate("1719792000"))
    End Sub
End Class
