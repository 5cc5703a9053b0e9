Imports Xunit

Public Class ReportTests
    Inherits FormTest

    Private Sub AddVisit(ByVal dateOut As Object, ByVal timeOut As Object)
        ' Adds one visit for badge 1001 that came in on 20261201 at 080000; passing DBNull for
        ' both out values leaves it open.
        Scalar("insert into In_Out (BadgeNumber,EmployeeFirstName,EmployeeFamilyName,DateIn,TimeIn,DateOut,TimeOut) values ('1001','Ana','Kovač','20261201','080000',?,?)", dateOut, timeOut)
    End Sub

    ''' <summary>
    ''' Opens io_edit on the report's first row, as the Edit button does.
    ''' </summary>
    Private Function EditFirstRow() As io_edit
        frmReport.Show()
        ' Cell 1 is chosen because column 0 holds the RID; setting it makes row 0 current.
        frmReport.dgv.CurrentCell = frmReport.dgv.Rows(0).Cells(1)
        frmReport.Button2.PerformClick()
        Assert.True(io_edit.Visible)
        Assert.False(frmReport.Enabled)
        Return io_edit
    End Function

    Private Function Cells(ByVal row As Integer) As String()
        ' Skipping the RID makes index 0 the badge, 5 DateIn, 6 TimeIn, 7 DateOut and 8 TimeOut.
        Return frmReport.dgv.Rows(row).Cells.Cast(Of DataGridViewCell).Skip(1).Select(Function(c) CStr(c.Value)).ToArray()
    End Function

    <Fact>
    Public Sub ReportListsEachVisitWithOpenOnesLeftEmpty()
        AddBadge("1001")
        AddBadge("1002")
        Start()
        ' Two scans of 1001 give one closed visit and one scan of 1002 leaves an open one, so the
        ' report has two rows.
        Scan("1001")
        Scan("1001")
        Scan("1002")
        Switch(off:=True)
        frmInOutScan.Button2.PerformClick()
        Assert.False(frmInOutScan.Enabled)
        Assert.Equal(2, frmReport.dgv.RowCount)
        ' Sorted by badge, since both visits may fall in the same second, and the report's own
        ' order would then not tell them apart.
        Dim visits = {Cells(0), Cells(1)}.OrderBy(Function(r) r(0)).ToArray()
        Assert.Equal({"1001", "First1001 Last1001", "ACME", "Ops", "Gate"}, visits(0).Take(5))
        Assert.Matches("^\d\d:\d\d:\d\d$", visits(0)(6))
        Assert.Matches("^\d\d:\d\d:\d\d$", visits(0)(8))
        Assert.Equal(Today.ToShortDateString(), visits(0)(7))
        Assert.Equal({"", ""}, visits(1).Skip(7))
        frmReport.Button1.PerformClick()
        Assert.True(frmInOutScan.Enabled)
    End Sub

    <Fact>
    Public Sub EditAppliedIsWrittenAndShownInTheReport()
        AddVisit("20261201", "160000")
        Dim edit As io_edit = EditFirstRow()
        Assert.Equal("1001", io_edit.TextBox1.Text)
        Assert.Equal("Ana Kovač", io_edit.TextBox2.Text)
        Assert.Equal({"08:00:00", "16:00:00"}, {io_edit.TextBox3.Text, io_edit.TextBox4.Text})
        ' The out box cannot be ticked on a visit that already has an out time.
        Assert.False(io_edit.CheckBox1.Enabled)
        io_edit.TextBox3.Text = "07:30:00"
        io_edit.Button2.PerformClick()
        Assert.True(edit.IsDisposed)
        Assert.True(frmReport.Enabled)
        ' The edited in time is stored as "073000", and the refilled report shows it again as
        ' "07:30:00".
        Assert.Equal("073000", Scalar("select TimeIn from In_Out"))
        Assert.Equal("07:30:00", Cells(0)(6))
    End Sub

    <Fact>
    Public Sub OpenVisitIsClosedByTickingTheOutBox()
        AddVisit(DBNull.Value, DBNull.Value)
        EditFirstRow()
        ' On an open visit, the out time and date stay disabled until CheckBox1 is ticked.
        Assert.False(io_edit.TextBox4.Enabled)
        Assert.False(io_edit.DateTimePicker2.Enabled)
        io_edit.CheckBox1.Checked = True
        io_edit.TextBox4.Text = "17:00:00"
        io_edit.Button2.PerformClick()
        ' Ticking lets the out date and time be written, closing the visit as a scan out would.
        Assert.Equal({"20261201", "170000"}, {CStr(Scalar("select DateOut from In_Out")), CStr(Scalar("select TimeOut from In_Out"))})
        Assert.Equal("17:00:00", Cells(0)(8))
    End Sub

    <Fact>
    Public Sub BadInOrOutTimeIsRefusedAndNothingWritten()
        AddVisit("20261201", "160000")
        EditFirstRow()
        ' "7:30" and then "16.00.00" each fail the hh:mm:ss check; the editor stays open and
        ' neither time is written.
        io_edit.TextBox3.Text = "7:30"
        Assert.StartsWith("Invalid time format", Answered("OK", Sub() io_edit.Button2.PerformClick()))
        io_edit.TextBox3.Text = "07:30:00"
        io_edit.TextBox4.Text = "16.00.00"
        Assert.StartsWith("Invalid time format", Answered("OK", Sub() io_edit.Button2.PerformClick()))
        Assert.True(io_edit.Visible)
        Assert.Equal({"080000", "160000"}, {CStr(Scalar("select TimeIn from In_Out")), CStr(Scalar("select TimeOut from In_Out"))})
    End Sub

    <Fact>
    Public Sub CancelWritesNothing()
        AddVisit("20261201", "160000")
        EditFirstRow()
        io_edit.TextBox3.Text = "07:30:00"
        ' Button1 closes the editor without writing, and the report is enabled again.
        io_edit.Button1.PerformClick()
        Assert.True(frmReport.Enabled)
        Assert.Equal("080000", Scalar("select TimeIn from In_Out"))
    End Sub

End Class
