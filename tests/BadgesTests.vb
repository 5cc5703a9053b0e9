Imports Xunit

Public Class BadgesTests
    Inherits FormTest

    <Fact>
    Public Sub RegisterListsBadgesAndRemovesTheSelectedOneOnYes()
        AddBadge("1002")
        ' A row with no family name is listed as ", Ana", and this badge, though added second, is
        ' listed first.
        Scalar("insert into Employees (BadgeNumber,EmployeeFirstName,Company) values ('1001','Ana','ACME')")
        frmBadges.Show()
        Assert.Equal(2, frmBadges.dgv.RowCount)
        Assert.Equal({"1001", ", Ana", "ACME"}, {CStr(frmBadges.dgv.Rows(0).Cells(0).Value), CStr(frmBadges.dgv.Rows(0).Cells(1).Value), CStr(frmBadges.dgv.Rows(0).Cells(2).Value)})
        Assert.Equal("Last1002, First1002", frmBadges.dgv.Rows(1).Cells(1).Value)

        ' Row 1 is made current so Remove acts on badge 1002, whose number appears in the
        ' confirmation text.
        frmBadges.dgv.CurrentCell = frmBadges.dgv.Rows(1).Cells(0)
        Assert.Contains("1002", Answered("Yes", Sub() frmBadges.Button2.PerformClick()))
        Assert.Equal(1, frmBadges.dgv.RowCount)
        Assert.Equal(0L, Scalar("select count(*) from Employees where BadgeNumber='1002'"))
    End Sub

    <Fact>
    Public Sub RemoveAnsweredNoKeepsTheBadgeAndAnEmptyRegisterAsksNothing()
        AddBadge("1001")
        frmBadges.Show()
        ' The confirmation still shows, but answering No leaves the row in both the table and the
        ' grid.
        Assert.NotNull(Answered("No", Sub() frmBadges.Button2.PerformClick()))
        Assert.Equal(1L, Scalar("select count(*) from Employees"))
        Assert.Equal(1, frmBadges.dgv.RowCount)

        Scalar("delete from Employees")
        ' Disposing lets Show build a fresh form that reloads the now empty table, where Remove
        ' shows no box at all.
        frmBadges.Dispose()
        frmBadges.Show()
        Assert.Null(Answered("No", Sub() frmBadges.Button2.PerformClick()))
    End Sub

End Class
