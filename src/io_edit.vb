' Edits one attendance row in the In_Out table of an Access database, the row picked by
' frmReport.selectedID. On load the row's yyyymmdd date strings and hhmmss time strings are
' unpacked into date pickers and hh:mm:ss text boxes. The check-out controls (DateTimePicker2,
' TextBox4) start enabled only when the row already has a DateOut; otherwise CheckBox1 switches
' them on. Saving checks the times, packs every value back into digit strings, updates the row,
' and refreshes frmReport before closing.
Imports System.Data.OleDb

Public Class io_edit
    ''' <summary>
    ''' The Jet OLE DB provider opens amgp.mdb from the Data folder under the application's startup
    ''' folder.
    ''' </summary>
    Dim dbProvider As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data\amgp.mdb"
    Private Sub io_edit_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every way this form closes, including Button1 and a successful save, ends here, so
        ' frmReport is always enabled again and brought to the front.
        frmReport.Enabled = True
        frmReport.TopMost = True
    End Sub

    Private Sub io_edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Using con As New OleDbConnection(dbProvider)
                Dim SQL As String = "SELECT * FROM In_Out where RID=?"
                Dim command As New OleDbCommand(SQL, con)
                ' OLE DB matches parameters to the ? markers by position, not by name.
                command.Parameters.AddWithValue("@RID", frmReport.selectedID)
                Dim reader As OleDbDataReader
                Dim dteIN As Date
                Dim dteOUT As Date
                con.Open()
                reader = command.ExecuteReader(CommandBehavior.CloseConnection)
                With reader
                    ' If no row matches, the controls keep their designer values; if several
                    ' match, each pass overwrites them and the last row wins.
                    Do While reader.Read()
                        TextBox1.Text = Trim(reader("BadgeNumber"))
                        Dim EmpLastName As String = ""
                        Dim EmpFirstName As String = ""
                        If Not IsDBNull(reader("EmployeeFamilyName")) Then
                            EmpLastName = Trim(reader("EmployeeFamilyName"))
                        End If
                        If Not IsDBNull(reader("EmployeeFirstName")) Then
                            EmpFirstName = Trim(reader("EmployeeFirstName"))
                        End If
                        ' With both names null the box shows a single space.
                        TextBox2.Text = EmpFirstName & " " & EmpLastName
                        ' DateIn is read as text, with characters 1 to 4 as the year, 5 to 6 as
                        ' the month and the last two as the day. A null DateIn throws here and
                        ' ends in the Catch message.
                        dteIN = DateSerial(Strings.Left(Trim(reader("DateIn")), 4), Mid(Trim(reader("DateIn")), 5, 2), Strings.Right(Trim(reader("DateIn")), 2))
                        ' The out date starts equal to the in date so DateTimePicker2 always gets
                        ' a valid value, even for a row with no check-out.
                        dteOUT = dteIN
                        If Not IsDBNull(reader("DateOut")) Then
                            dteOUT = DateSerial(Strings.Left(Trim(reader("DateOut")), 4), Mid(Trim(reader("DateOut")), 5, 2), Strings.Right(Trim(reader("DateOut")), 2))
                            ' The row already has a check-out, so the out controls stay enabled
                            ' and the checkbox is locked.
                            CheckBox1.Enabled = False
                        Else
                            ' An open row keeps its out fields disabled until CheckBox1 is
                            ' checked.
                            DateTimePicker2.Enabled = False
                            TextBox4.Enabled = False
                        End If
                        DateTimePicker1.Value = dteIN
                        DateTimePicker2.Value = dteOUT
                        If Not IsDBNull(reader("TimeIn")) Then
                            If Not Trim(reader("TimeIn")) = "" Then
                                ' A stored "083015" is shown as "08:30:15".
                                TextBox3.Text = Strings.Left(Trim(reader("TimeIn")), 2) & ":" & Mid(Trim(reader("TimeIn")), 3, 2) & ":" & Strings.Right(Trim(reader("TimeIn")), 2)
                            End If
                        End If
                        If Not IsDBNull(reader("TimeOut")) Then
                            If Not Trim(reader("TimeOut")) = "" Then
                                TextBox4.Text = Strings.Left(Trim(reader("TimeOut")), 2) & ":" & Mid(Trim(reader("TimeOut")), 3, 2) & ":" & Strings.Right(Trim(reader("TimeOut")), 2)
                            End If
                        End If
                    Loop
                    con.Close()
                End With
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim dteIN As String
        Dim dteOUT As String
        Try
            Dim timeIN As String = ""
            Dim timeOUT As String = ""
            ' Only a real time of day as hh:mm:ss is taken, and its six digits are stored. For
            ' example, "08:30:15" becomes "083015".
            If Len(Me.TextBox3.Text) = 8 And Me.TextBox3.Text Like "##:##:##" And IsDate(Me.TextBox3.Text) Then
                timeIN = Trim(Replace(Me.TextBox3.Text, ":", ""))
                If Not Len(timeIN) = 6 Then
                    MessageBox.Show("Invalid time format" & vbNewLine & "Valid format is hh:mm:ss", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.TextBox3.Focus()
                    Exit Sub
                End If
            Else
                MessageBox.Show("Invalid time format" & vbNewLine & "Valid format is hh:mm:ss", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.TextBox3.Focus()
                Exit Sub
            End If
            ' The out time is checked and saved only while the out controls are enabled; otherwise
            ' timeOUT stays empty.
            If Me.TextBox4.Enabled Then
                If Len(Me.TextBox4.Text) = 8 And Me.TextBox4.Text Like "##:##:##" And IsDate(Me.TextBox4.Text) Then
                    timeOUT = Trim(Replace(Me.TextBox4.Text, ":", ""))
                    If Not Len(timeOUT) = 6 Then
                        MessageBox.Show("Invalid time format" & vbNewLine & "Valid format is hh:mm:ss", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.TextBox4.Focus()
                        Exit Sub
                    End If
                Else
                    MessageBox.Show("Invalid time format" & vbNewLine & "Valid format is hh:mm:ss", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.TextBox4.Focus()
                    Exit Sub
                End If
            End If
            ' Format "00" pads the month and day to two digits, so month 3 becomes "03" and the
            ' result matches the yyyymmdd text that load reads.
            dteIN = Format(Me.DateTimePicker1.Value.Year, "00") & Format(Me.DateTimePicker1.Value.Month, "00") & Format(Me.DateTimePicker1.Value.Day, "00")
            dteOUT = ""
            If Me.TextBox4.Enabled And Not timeOUT.Trim() = "" Then
                dteOUT = Format(Me.DateTimePicker2.Value.Year, "00") & Format(Me.DateTimePicker2.Value.Month, "00") & Format(Me.DateTimePicker2.Value.Day, "00")
            End If
            Using con As New OleDbConnection(dbProvider)
                ' With the out controls disabled, the save writes nulls to DateOut and TimeOut, so
                ' the row stays open.
                Dim SQL As String = "update In_Out set DateIn=?,DateOut=null,TimeOut=null,TimeIn=? where RID=?"
                If Me.TextBox4.Enabled Then
                    SQL = "update In_Out set DateIn=?,DateOut=?,TimeIn=?,TimeOut=? where RID=?"
                End If
                Dim command As New OleDbCommand(SQL, con)
                ' Parameters are added in the same order as the ? markers of whichever statement
                ' was chosen: DateIn, DateOut if enabled, TimeIn, TimeOut if enabled, then RID.
                command.Parameters.AddWithValue("@DateIn", dteIN)
                If Me.TextBox4.Enabled Then
                    command.Parameters.AddWithValue("@DateOut", dteOUT)
                End If
                command.Parameters.AddWithValue("@TimeIn", timeIN)
                If Me.TextBox4.Enabled Then
                    command.Parameters.AddWithValue("@TimeOut", timeOUT)
                End If
                command.Parameters.AddWithValue("@RID", frmReport.selectedID)
                con.Open()
                command.ExecuteNonQuery()
                con.Close()
            End Using
            ' The report reloads only after the update succeeds, so it shows the edited values; an
            ' exception skips both the reload and the close.
            frmReport.GetData()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Checking the box lets the user add a check-out to an open row, and unchecking it turns
        ' the out fields off again.
        If Me.CheckBox1.Checked Then
            Me.DateTimePicker2.Enabled = True
            Me.TextBox4.Enabled = True
        Else
            Me.DateTimePicker2.Enabled = False
            Me.TextBox4.Enabled = False
        End If
    End Sub
End Class
