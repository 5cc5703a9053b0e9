Imports System.Data.OleDb
Public Class frmBadges
    ''' <summary>
    ''' Connection string for the Access database file in the Data folder under the application's
    ''' startup path; each method opens and closes its own connection from it.
    ''' </summary>
    Private dbProvider As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data\amgp.mdb"
    Private Sub frmBadges_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When this form closes, frmBadgeSetup is set to stay on top so it is in front again.
        frmBadgeSetup.TopMost = True
    End Sub

    Private Sub frmBadges_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowBadges()
    End Sub

    ''' <summary>
    ''' Clears the grid and refills it with one row per Employees record, in the query's sort order.
    ''' If a read fails partway, the rows already added stay and the error is shown in a message
    ''' box.
    ''' </summary>
    Private Sub ShowBadges()
        Try
            With dgv
                .Rows.Clear()
                Using dbCon As New OleDbConnection(dbProvider)
                    Dim sql As String = "SELECT * FROM Employees order by Company,BusinessUnit,Department,EmployeeFamilyName,EmployeeFirstName"
                    Dim dbCmd As New OleDbCommand(sql, dbCon)

                    dbCon.Open()

                    ' With CloseConnection, closing the reader also closes the connection; the
                    ' Using block disposes the connection in any case.
                    Dim drE As OleDbDataReader = dbCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    Do While drE.Read

                        dgv.Rows.Add()
                        ' Cell layout is 0 badge, 1 name, 2 company, 3 business unit, 4
                        ' department; a null column leaves its cell empty.
                        .Rows.Item(dgv.RowCount - 1).Cells(0).Value = Trim(drE.Item("BadgeNumber"))
                        If Not IsDBNull(drE.Item("EmployeeFamilyName")) Then
                            .Rows.Item(dgv.RowCount - 1).Cells(1).Value = Trim(drE.Item("EmployeeFamilyName"))
                        End If
                        If Not IsDBNull(drE.Item("EmployeeFirstName")) Then
                            ' Appends the first name to the family name, so "Smith" and "Ann"
                            ' become "Smith, Ann".
                            .Rows.Item(dgv.RowCount - 1).Cells(1).Value += (", " & Trim(drE.Item("EmployeeFirstName")))
                        End If
                        If Not IsDBNull(drE.Item("Company")) Then
                            .Rows.Item(dgv.RowCount - 1).Cells(2).Value = Trim(drE.Item("Company"))
                        End If
                        If Not IsDBNull(drE.Item("BusinessUnit")) Then
                            .Rows.Item(dgv.RowCount - 1).Cells(3).Value = Trim(drE.Item("BusinessUnit"))
                        End If
                        If Not IsDBNull(drE.Item("Department")) Then
                            .Rows.Item(dgv.RowCount - 1).Cells(4).Value = Trim(drE.Item("Department"))
                        End If
                    Loop
                    dbCon.Close()
                End Using
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' With no selected row, nothing happens and no prompt appears.
            If dgv.CurrentRow Is Nothing OrElse dgv.CurrentRow.Index < 0 Then Exit Sub
            ' Only Yes deletes; No and Cancel both leave the data unchanged.
            If MessageBox.Show("Please confirm" & vbNewLine & "Do you want to delete badge# " & dgv.Rows(dgv.CurrentRow.Index).Cells(0).Value & "?", Me.Text, MessageBoxButtons.YesNoCancel) = Windows.Forms.DialogResult.Yes Then
                DeleteBadge()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the Employees rows whose BadgeNumber matches the selected grid row, then reloads the
    ''' grid. It relies on the caller having checked that a current row exists.
    ''' </summary>
    Private Sub DeleteBadge()
        Try
            Using dbCon As New OleDbConnection(dbProvider)
                ' OleDb binds parameters by position to each ?, so the parameter name is only a
                ' label.
                Dim sql As String = "delete from Employees where BadgeNumber=?"
                Dim dbCmd As New OleDbCommand(sql, dbCon)
                ' Concatenating with "" sends the badge as text and turns an empty cell into an
                ' empty string.
                dbCmd.Parameters.AddWithValue("@BadgeNumber", "" & dgv.Rows.Item(dgv.CurrentRow.Index).Cells(0).Value)
                dbCon.Open()
                dbCmd.ExecuteNonQuery()
                dbCon.Close()
            End Using
            ' The reload runs only if the delete succeeded, because an exception jumps straight to
            ' the Catch.
            ShowBadges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
