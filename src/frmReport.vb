''' <summary>
''' Lists every In_Out visit, oldest first by DateIn then TimeIn, and opens io_edit on the one the
''' user picks. GetData runs at load and is public, so the grid can be refilled from outside. It
''' turns the stored yyyymmdd and hhmmss text into display dates and times and leaves the missing
''' out date and time of an open visit blank. Choosing a row, by Button2 or a double-click, puts its
''' RID into selectedID, shows io_edit and disables this form until it is enabled again. Closing
''' re-enables frmInOutScan.
''' </summary>
Public Class frmReport
    Private dbProvider As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data\amgp.mdb"
    ''' <summary>
    ''' The RID of the In_Out row chosen for io_edit.
    ''' </summary>
    Public selectedID As Long = 0

    Private Sub frmReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmInOutScan.Enabled = True
    End Sub

    Private Sub frmReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetData()
    End Sub

    ''' <summary>
    ''' Refills the grid from In_Out. Column 0 keeps each row's RID out of sight.
    ''' </summary>
    Public Sub GetData()
        Try
            ' Emptied first, so a refill replaces the rows rather than adding them a second time.
            dgv.Rows.Clear()
            Using dbCon As New OleDbConnection(dbProvider)
                Dim sql As String = "SELECT * FROM In_Out order by DateIn,TimeIn"
                Dim dbCmd As New OleDbCommand(sql, dbCon)
                dbCon.Open()
                ' CloseConnection makes closing the reader close the connection too; the Using
                ' block disposes it either way.
                Dim drE As OleDbDataReader = dbCmd.ExecuteReader(CommandBehavior.CloseConnection)
                Do While drE.Read
                    ' Cells follow the grid's column order. The name is trimmed so that a missing
                    ' first or family name leaves no stray space, and both missing give "".
                    dgv.Rows.Add(drE("RID"), Field(drE("BadgeNumber")),
                                 Trim(Field(drE("EmployeeFirstName")) & " " & Field(drE("EmployeeFamilyName"))),
                                 Field(drE("Company")), Field(drE("BusinessUnit")), Field(drE("Department")),
                                 ShowDate(Field(drE("DateIn"))), ShowTime(Field(drE("TimeIn"))),
                                 ShowDate(Field(drE("DateOut"))), ShowTime(Field(drE("TimeOut"))))
                Loop
                dbCon.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function Field(ByVal value As Object) As String
        ' A null column, such as DateOut and TimeOut on a visit not yet closed, becomes "", which
        ' ShowDate and ShowTime pass through unchanged.
        If IsDBNull(value) Then Return ""
        Return Trim(value)
    End Function

    ''' <summary>
    ''' Dates are stored as yyyymmdd text and shown as io_edit's date pickers show them.
    ''' </summary>
    Private Function ShowDate(ByVal yyyymmdd As String) As String
        If yyyymmdd = "" Then Return ""
        ' The text is cut by position and converted implicitly to numbers: "20261201" gives
        ' DateSerial(2026, 12, 1), written in the current culture's short date form.
        Return DateSerial(Strings.Left(yyyymmdd, 4), Mid(yyyymmdd, 5, 2), Strings.Right(yyyymmdd, 2)).ToShortDateString()
    End Function

    ''' <summary>
    ''' Times are stored as hhmmss, so "083015" is shown as "08:30:15".
    ''' </summary>
    Private Function ShowTime(ByVal hhmmss As String) As String
        If hhmmss = "" Then Return ""
        Return Strings.Left(hhmmss, 2) & ":" & Mid(hhmmss, 3, 2) & ":" & Strings.Right(hhmmss, 2)
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If dgv.CurrentRow Is Nothing Then Exit Sub
        ' Column 0 holds the RID, whichever cell of the row is current.
        selectedID = dgv.CurrentRow.Cells(0).Value
        io_edit.Show()
        ' This form stays disabled while the editor is open, and TopMost keeps the editor above
        ' the other windows.
        Me.Enabled = False
        io_edit.TopMost = True
    End Sub

    Private Sub dgv_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellDoubleClick
        ' A double-click on the header gives RowIndex -1 and is ignored; any other row acts as the
        ' Edit button.
        If e.RowIndex >= 0 Then Button2_Click(sender, e)
    End Sub

End Class
