Imports Xunit

Public Class ScanTests
    Inherits FormTest

    <Fact>
    Public Sub RegisteredBadgeIsAcceptedInThenClearedByTimer1()
        ' With a picture stored, PictureBox1 must show an image after the scan.
        AddBadge("1001", picture:=Png())
        Start()
        Scan("1001")
        Assert.Equal("Accepted IN", frmInOutScan.GroupBox2.Text)
        Assert.Equal({"First1001", "Last1001", "ACME", "Ops", "Gate"}, {frmInOutScan.Data0.Text, frmInOutScan.Data1.Text, frmInOutScan.Data2.Text, frmInOutScan.Data3.Text, frmInOutScan.Data4.Text})
        Assert.NotEqual("", frmInOutScan.Data5.Text)
        Assert.NotNull(frmInOutScan.PictureBox1.Image)
        ' An accepted IN writes one row dated today as yyyyMMdd, with DateOut still null.
        Assert.Equal(1L, Scalar("select count(*) from In_Out where BadgeNumber='1001' and DateIn=? and DateOut is null", Now.ToString("yyyyMMdd")))

        ' Shortened so the display resets quickly; the loop pumps messages for up to 5 seconds so
        ' Timer1 can tick.
        frmInOutScan.Timer1.Interval = 50
        Dim until As Date = Now.AddSeconds(5)
        Do While frmInOutScan.GroupBox2.Text <> "Scan Badge" And Now < until
            Application.DoEvents()
        Loop
        Assert.Equal("Scan Badge", frmInOutScan.GroupBox2.Text)
        Assert.Equal("", frmInOutScan.Data0.Text)
        Assert.Null(frmInOutScan.PictureBox1.Image)
    End Sub

    <Fact>
    Public Sub NextScanOfTheBadgeIsAcceptedOutOnTheSameRow()
        AddBadge("1001")
        Start()
        Scan("1001")
        Scan("1001")
        ' The second scan closes the same row: the count stays 1 and DateOut becomes today.
        Assert.Equal("Accepted OUT", frmInOutScan.GroupBox2.Text)
        Assert.Equal(1L, Scalar("select count(*) from In_Out"))
        Assert.Equal(Now.ToString("yyyyMMdd"), Scalar("select DateOut from In_Out"))
        Assert.NotNull(Scalar("select TimeOut from In_Out"))
        ' A third scan opens a new visit, leaving exactly one open row.
        Scan("1001")
        Assert.Equal("Accepted IN", frmInOutScan.GroupBox2.Text)
        Assert.Equal(1L, Scalar("select count(*) from In_Out where DateOut is null"))
    End Sub

    <Fact>
    Public Sub UnknownBadgeIsShownInRedAndNotRecorded()
        AddBadge("1001")
        Start()
        Scan("999")
        Assert.Equal("Unknown Employee", frmInOutScan.GroupBox2.Text)
        Assert.Equal(Color.Red, frmInOutScan.GroupBox2.ForeColor)
        ' An unknown badge writes no In_Out row.
        Assert.Equal(0L, Scalar("select count(*) from In_Out"))
    End Sub

    <Fact>
    Public Sub BadgeNotActive24hIsRefusedOutsideItsHoursOrWithoutThem()
        AddBadge("1001", False, "000000", "235959")
        ' 1002's window is the half of the day that excludes now: at 09:00 it is 120000 to 235959,
        ' and at 15:00 it is 000000 to 115959. 1003 has no end time.
        AddBadge("1002", False, If(Now.Hour < 12, "120000", "000000"), If(Now.Hour < 12, "235959", "115959"))
        AddBadge("1003", False, "080000", "")
        Start()
        Scan("1001")
        Assert.Equal("Accepted IN", frmInOutScan.GroupBox2.Text)
        Scan("1002")
        Assert.Equal("Badge in Inactive at this time", frmInOutScan.GroupBox2.Text)
        Assert.Equal(Color.Red, frmInOutScan.GroupBox2.ForeColor)
        Scan("1003")
        Assert.Equal("Badge in Inactive", frmInOutScan.GroupBox2.Text)
        ' Only 1001's scan was recorded.
        Assert.Equal(1L, Scalar("select count(*) from In_Out"))
    End Sub

    <Fact>
    Public Sub MoreBadgesThanLicensesStopsScanningAndClosesTheWindow()
        For Each badge As String In {"1001", "1002", "1003", "1004"}
            AddBadge(badge)
        Next
        Start()
        ' Kept in a local so that the check made after the window closes looks at the same
        ' instance.
        Dim main As frmInOutScan = frmInOutScan
        ' Four badges with the fresh state FormTest leaves exceed the licence, so the first scan
        ' shows the warning, which Answered clears.
        Dim message As String = Answered("OK", Sub() Scan("1001"))
        Assert.StartsWith("Over Licensing!", message)
        Assert.False(main.Visible)
        Assert.Equal(0L, Scalar("select count(*) from In_Out"))
    End Sub

    <Fact>
    Public Sub OcistiTextDoublesSingleQuotes()
        ' Doubling the quote is how a single quote is written inside an SQL text literal.
        Assert.Equal("O''Brien", frmInOutScan.OcistiText("O'Brien"))
    End Sub

End Class
