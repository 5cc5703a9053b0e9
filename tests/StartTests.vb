Imports Xunit

Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub FirstStartWritesTheKeyAndSettingsWithoutTrialNotice()
        ' On a first start, sd must hold today's date and the settings file must exist, with the
        ' window enabled under the plain title.
        Start()
        Dim key = AppKey()
        Assert.Equal("Attendance Manager", key.GetValue("Name"))
        Assert.NotNull(key.GetValue("Version"))
        Assert.Equal(Now.Date, CDate(key.GetValue("sd")).Date)
        Assert.True(IO.File.Exists(Settings))
        Assert.Equal("Attendance Manager For Windows", frmInOutScan.Text)
        Assert.True(frmInOutScan.Enabled)
    End Sub

    <Fact>
    Public Sub LaterStartOnTheSameDayShowsNoTrialNotice()
        Start()
        ' Disposing the window lets the second start build a fresh one, and that start must open
        ' no frmTrial.
        frmInOutScan.Dispose()
        Start()
        Assert.Equal("Attendance Manager For Windows", frmInOutScan.Text)
        Assert.True(frmInOutScan.Enabled)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is frmTrial)
    End Sub

End Class
