Imports Xunit

''' <summary>
''' Drives frmBadgeSetup through its buttons as a user would, then checks what reaches the Employees
''' table and the scan window.
''' </summary>
Public Class BadgeSetupTests
    Inherits FormTest

    <Fact>
    Public Sub BadgeSavedInSetupIsAcceptedByTheNextScan()
        Start()
        Switch(off:=True)
        frmInOutScan.Button1.PerformClick()
        Assert.True(frmBadgeSetup.Visible)
        Assert.False(frmInOutScan.Enabled)

        ' A real PNG file on disk, so LoadPicture goes through the same read-and-decode path as
        ' the file dialog.
        Dim picture As String = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(picture, Png())
        With frmBadgeSetup
            .TextBox1.Text = "2001"
            .TextBox2.Text = "Ana"
            .TextBox3.Text = "Kovač"
            .TextBox4.Text = "ACME"
            .LoadPicture(picture)
            ' The active window covers the whole day, so the later scan is accepted whatever time
            ' the test runs, even with 24 hours unticked.
            .TextBox8.Text = "00:00:00"
            .TextBox9.Text = "23:59:59"
            .Button2.PerformClick()
            ' An empty badge box and no preview show that ClearFields ran, which happens only
            ' after a successful insert.
            Assert.Equal("", .TextBox1.Text)
            Assert.Null(.PictureBox1.Image)
            .Button1.PerformClick()
        End With
        Assert.True(frmInOutScan.Enabled)
        ' "23:59:59" typed into TextBox9 is stored as the digits "235959".
        Assert.Equal("235959", Scalar("select BadgeActiveTo from Employees where BadgeNumber='2001'"))

        Switch(off:=False)
        Scan("2001")
        Assert.Equal("Accepted IN", frmInOutScan.GroupBox2.Text)
        Assert.Equal("Ana", frmInOutScan.Data0.Text)
        Assert.Equal("Kovač", frmInOutScan.Data1.Text)
        Assert.NotNull(frmInOutScan.PictureBox1.Image)
    End Sub

    <Fact>
    Public Sub RegisterOpensAboveSetupAndGivesTopMostBackOnClosing()
        AddBadge("1001")
        ' Set beforehand so the test can watch Button3 drop it and the register hand it back on
        ' closing.
        frmBadgeSetup.TopMost = True
        frmBadgeSetup.Show()
        frmBadgeSetup.Button3.PerformClick()
        Assert.False(frmBadgeSetup.TopMost)
        Assert.Equal(1, frmBadges.dgv.RowCount)
        frmBadges.Button1.PerformClick()
        Assert.True(frmBadgeSetup.TopMost)
    End Sub

    <Fact>
    Public Sub EmptyOrDuplicateBadgeAndBadTimeAreRefused()
        AddBadge("1001")
        frmBadgeSetup.Show()
        Dim save As Action = Sub() frmBadgeSetup.Button2.PerformClick()
        ' The first save has no badge number; each save runs inside Answered, which clicks OK and
        ' returns the message.
        Assert.StartsWith("Please enter the badge number", Answered("OK", save))
        frmBadgeSetup.TextBox1.Text = "1001"
        Assert.Contains("already registered", Answered("OK", save))
        frmBadgeSetup.TextBox1.Text = "1002"
        ' "9:00" fails the two-digit hh:mm:ss pattern, while the empty From box is accepted.
        frmBadgeSetup.TextBox9.Text = "9:00"
        Assert.StartsWith("Invalid time format", Answered("OK", save))
        ' Only AddBadge's row exists, so none of the three refused saves wrote anything, and the
        ' refused form keeps its entries.
        Assert.Equal(1L, Scalar("select count(*) from Employees"))
        Assert.Equal("1002", frmBadgeSetup.TextBox1.Text)
    End Sub

End Class
