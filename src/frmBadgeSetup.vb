''' <summary>
''' Registers a new badge holder as one Employees row, built from the form's text boxes, a loaded
''' picture and an active-hours window, while frmInOutScan stays disabled until this form closes.
''' Saving refuses three cases in turn, each with its own message: an empty badge number, a time box
''' that is not hh:mm:ss, and a badge number already in the table. Only then does it insert. The
''' picture field carries the bytes from LoadPicture into that insert, and ClearFields resets it
''' along with the boxes after each save, so the next entry starts empty. Button3 opens the badge
''' register above this form.
''' </summary>
Public Class frmBadgeSetup
    ''' <summary>
    ''' Every connection this form opens uses this string, which points at Data\amgp.mdb beside the
    ''' executable.
    ''' </summary>
    Private dbProvider As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data\amgp.mdb"
    ''' <summary>
    ''' The chosen picture file's bytes, stored as they are in EmployeePic.
    ''' </summary>
    Private picture() As Byte = Nothing

    ''' <summary>
    ''' Runs on every way of closing, the Close button and the window's own close box alike, so the
    ''' scan window is given back either way.
    ''' </summary>
    Private Sub frmBadgeSetup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmInOutScan.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Trimmed first, so a number made only of spaces counts as empty and stored badge numbers
        ' carry no outer spaces.
        Dim badgenumber As String = TextBox1.Text.Trim
        Dim activefrom As String = ""
        Dim activeto As String = ""
        Try
            If badgenumber = "" Then
                MessageBox.Show("Please enter the badge number", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                TextBox1.Focus()
                Exit Sub
            End If
            ' OrElse stops at the first bad box, so at most one message shows, focus lands on that
            ' box and no connection is opened. For example "08:30:15" becomes "083015", while an
            ' empty box gives "".
            If Not TimeDigits(TextBox8, activefrom) OrElse Not TimeDigits(TextBox9, activeto) Then Exit Sub
            Using conn As New OleDbConnection(dbProvider)
                conn.Open()
                Dim check As New OleDbCommand("SELECT COUNT(*) FROM Employees where BadgeNumber=?", conn)
                check.Parameters.AddWithValue("@BadgeNumber", badgenumber)
                ' The count comes back as an Object and is compared late-bound; any non-zero count
                ' means the number is taken, and the check and the insert share this one open
                ' connection.
                If check.ExecuteScalar() > 0 Then
                    MessageBox.Show("Badge# " & badgenumber & " is already registered", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TextBox1.Focus()
                    Exit Sub
                End If
                ' OLE DB binds "?" by position, so the values follow the column order.
                Dim sql As String = "insert into Employees (BadgeNumber,EmployeeFirstName,EmployeeFamilyName,Company,BusinessUnit,Department,EmployeeNumber,EmployeePic,BadgeActive24H,BadgeActiveFrom,BadgeActiveTo) values (?,?,?,?,?,?,?,?,?,?,?)"
                Dim comm As New OleDbCommand(sql, conn)
                comm.Parameters.AddWithValue("@BadgeNumber", badgenumber)
                comm.Parameters.AddWithValue("@EmployeeFirstName", TextBox2.Text.Trim)
                comm.Parameters.AddWithValue("@EmployeeFamilyName", TextBox3.Text.Trim)
                comm.Parameters.AddWithValue("@Company", TextBox4.Text.Trim)
                comm.Parameters.AddWithValue("@BusinessUnit", TextBox5.Text.Trim)
                comm.Parameters.AddWithValue("@Department", TextBox6.Text.Trim)
                comm.Parameters.AddWithValue("@EmployeeNumber", TextBox7.Text.Trim)
                ' A form saved without a picture stores a database null; CObj gives both branches
                ' the type Object so If can choose between DBNull and the byte array.
                comm.Parameters.AddWithValue("@EmployeePic", If(picture Is Nothing, CObj(DBNull.Value), picture))
                comm.Parameters.AddWithValue("@BadgeActive24H", CheckBox1.Checked)
                comm.Parameters.AddWithValue("@BadgeActiveFrom", activefrom)
                comm.Parameters.AddWithValue("@BadgeActiveTo", activeto)
                comm.ExecuteNonQuery()
                conn.Close()
            End Using
            ' Reached only after the insert succeeded; any exception skips it, so the user's
            ' entries stay on the form for correcting.
            ClearFields()
        Catch ex As Exception
            ' Covers a missing database or a failed insert as well as bad input; the text shown is
            ' the exception's own message.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Takes a time as hh:mm:ss, as io_edit does, and gives its HHmmss digits, the form that
    ''' CurrentBadge compares. An empty box gives "": with 24 hours unticked, the badge is inactive.
    ''' </summary>
    Private Function TimeDigits(ByVal box As TextBox, ByRef digits As String) As Boolean
        Dim parsed As Date
        digits = ""
        If box.Text.Trim = "" Then Return True
        ' The exact pattern with the invariant culture needs two-digit 24-hour fields, so "9:00"
        ' and "16.00.00" are refused while "23:59:59" gives "235959".
        If Date.TryParseExact(box.Text.Trim, "HH:mm:ss", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, parsed) Then
            digits = parsed.ToString("HHmmss")
            Return True
        End If
        MessageBox.Show("Invalid time format" & vbNewLine & "Valid format is hh:mm:ss", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        ' Focus goes to the refused box, and False tells the caller to stop before any database
        ' work.
        box.Focus()
        Return False
    End Function

    Private Sub ClearFields()
        ' Walks only the form's direct children, so a text box placed inside a container control
        ' keeps its text.
        For Each control As Control In Controls
            If TypeOf control Is TextBox Then control.Text = ""
        Next
        CheckBox1.Checked = False
        PictureBox1.Image = Nothing
        ' Cleared together with the preview, so the next badge saved does not inherit this
        ' person's photo.
        picture = Nothing
        TextBox1.Focus()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The register shows above this form, and gives TopMost back when it closes.
        Me.TopMost = False
        ' Shown modelessly through its default instance, so this form stays usable behind it.
        frmBadges.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' A cancelled dialog leaves the current picture and preview as they were.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then LoadPicture(OpenFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' Public, so a caller other than the file dialog can supply a picture by path, as the tests
    ''' do.
    ''' </summary>
    Public Sub LoadPicture(ByVal file As String)
        Try
            picture = IO.File.ReadAllBytes(file)
            ' The image is decoded from an in-memory copy, so the file itself is not held open.
            ' The MemoryStream is left undisposed because an Image made by FromStream needs its
            ' stream for as long as the image lives.
            PictureBox1.Image = Image.FromStream(New IO.MemoryStream(picture))
        Catch ex As Exception
            ' An unreadable file, or bytes that are not an image, clears both the bytes and the
            ' preview, so a save afterwards stores null rather than bytes that were never shown.
            picture = Nothing
            PictureBox1.Image = Nothing
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
