Imports Xunit

Public Class TrialTests
    Inherits FormTest

    ''' <summary>
    ''' A later start: the key and settings.dta as the first start left them, dated back.
    ''' </summary>
    Private Sub StartInstalled(ByVal sd As Date, ByVal settingsWritten As Date)
        AppKey().SetValue("Name", "Attendance Manager")
        AppKey().SetValue("sd", sd)
        IO.File.WriteAllText(Settings, "")
        ' The file stays empty; only its write time matters here, set apart from sd so tests can
        ' make the two dates agree or differ.
        IO.File.SetLastWriteTime(Settings, settingsWritten)
        Start()
    End Sub

    <Fact>
    Public Sub LaterDayShowsTheNoticeAndContinueReenablesTheWindow()
        ' Both dates one day back give a running trial: the notice shows, over_ stays False, and
        ' Button1 re-enables frmInOutScan.
        StartInstalled(Now.AddDays(-1), Now.AddDays(-1))
        Assert.EndsWith(" - Trial version", frmInOutScan.Text)
        Assert.True(frmTrial.Visible)
        Assert.False(frmTrial.over_)
        Assert.False(frmInOutScan.Enabled)
        frmTrial.Button1.PerformClick()
        Assert.True(frmInOutScan.Enabled)
    End Sub

    <Fact>
    Public Sub TrialIsOverAfter15Days()
        ' Twenty days back is past the limit the test name gives as 15 days, so Button1 reads
        ' Quit.
        StartInstalled(Now.AddDays(-20), Now.AddDays(-20))
        Assert.True(frmTrial.Visible)
        Assert.True(frmTrial.over_)
        Assert.Equal("Quit", frmTrial.Button1.Text)
        Assert.False(frmInOutScan.Enabled)
    End Sub

    <Fact>
    Public Sub TrialIsOverWhenSettingsDateDiffersFromInstallDay()
        ' sd is only one day back, but the settings write time is today, so the dates differ and
        ' the trial is still over.
        StartInstalled(Now.AddDays(-1), Now)
        Assert.True(frmTrial.over_)
        Assert.False(frmInOutScan.Enabled)
    End Sub

    <Fact>
    Public Sub NormalantxGivesNothingForTextThatIsNotNumeric()
        ' Text with no digits yields an empty string.
        Assert.Equal("", frmInOutScan.normalantx("abcdefg"))
    End Sub

End Class
