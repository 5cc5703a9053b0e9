' Records employee entry and exit from badge scans against a Jet database, and gates use of the
' app behind a registry-based license check. A scanner types into TextBox1 and presses Enter.
' CurrentBadge then loads the Employees row, checks the badge's time window, and calls
' EmployeeIsIN to decide whether SaveTransaction inserts a new In_Out row or closes the open one.
' CurrentRID is shared state: EmployeeIsIN sets it, SaveTransaction reads it and resets it, and
' CurrentBadge clears it at the start of each scan. On load, GetApplicationRegistry creates or
' reads the registry key, and GetRegister picks trial, temporary or decoded-license mode, which
' sets NumberOfLicenses and can end the application.
Imports System.Data.OleDb
Imports System.IO
Public Class frmInOutScan
    ''' <summary>
    ''' Every database method opens its own short-lived connection with this string, pointing at the
    ''' .mdb file in the Data folder under the startup path.
    ''' </summary>
    Dim dbProvider As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data\amgp.mdb"

    ''' <summary>
    ''' Set True after a scan that CurrentBadge reports as saved, and cleared by ClearAll.
    ''' </summary>
    Dim RecordExist As Boolean = False
    ''' <summary>
    ''' RID of the open In_Out row found by EmployeeIsIN; zero means no open row, which makes
    ''' SaveTransaction insert rather than update.
    ''' </summary>
    Dim CurrentRID As Long = 0
    ''' <summary>
    ''' Raised by the form's LostFocus handler and consumed, then reset, by the next Timer2 tick.
    ''' </summary>
    Dim FocusIsLost As Boolean = False
    ''' <summary>
    ''' Upper bound on the Employees row count that SaveTransaction allows; starts at 3 and is
    ''' replaced by GetRegister when a decoded license is accepted.
    ''' </summary>
    Public NumberOfLicenses As Integer = 3
    ''' <summary>
    ''' Set True only in GetRegister's branch that accepts a decoded license.
    ''' </summary>
    Public kpljn_ As Boolean = False
    Public License As String = ""
    ''' <summary>
    ''' Evaluated when the form instance is constructed, so building the form runs a WMI query;
    ''' GetRegister compares it with the second field of the decoded license.
    ''' </summary>
    Public cID As String = CpuId()

    ''' <summary>
    ''' Counts Employees rows by reading them one by one; on a database error it shows the message
    ''' and returns whatever count was reached.
    ''' </summary>
    Public Function NumberOfBadges() As Integer
        Dim badgecount As Integer = 0
        Try
            Using conn As New OleDbConnection(dbProvider)
                Dim sql As String = "SELECT BadgeNumber FROM Employees"
                Dim comm As New OleDbCommand(sql, conn)
                conn.Open()
                Dim reader As OleDbDataReader = comm.ExecuteReader(CommandBehavior.CloseConnection)
                While reader.Read()
                    badgecount = badgecount + 1

                End While
                conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        NumberOfBadges = badgecount
    End Function
    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        OvalShape1.BackColor = System.Drawing.Color.GreenYellow
        Label1.Text = "Scan enable"
    End Sub
    ''' <summary>
    ''' A badge scanner acting as a keyboard types the badge text and then Enter. Timer1 is stopped
    ''' while a key is handled and restarted afterwards, so the display is cleared one Timer1
    ''' interval after the last keystroke.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Timer1.Enabled = False
        If e.KeyCode = Keys.Enter Then
            ' ClearAll resets the group title to "Scan Badge", so the StartsWith check below can
            ' tell whether CurrentBadge wrote one of its inactive-badge titles.
            Me.ClearAll()
            badge.Text = TextBox1.Text
            TextBox1.Text = ""
            If CurrentBadge() = False Then
                ' The inactive-badge titles start with "Badge" and are kept; any other failure,
                ' such as no matching row or a failed save, is shown as Unknown Employee.
                If Not GroupBox2.Text.StartsWith("Badge") Then
                    GroupBox2.Text = "Unknown Employee"
                    GroupBox2.ForeColor = Color.Red
                End If
            Else
                RecordExist = True
            End If
        End If
        Timer1.Enabled = True
    End Sub
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        OvalShape1.BackColor = System.Drawing.Color.Red
        Label1.Text = "Scan disable"
    End Sub
    ''' <summary>
    ''' Returns True when the badge has an In_Out row with both DateOut and TimeOut null, storing
    ''' that row's RID in CurrentRID; only the first such row is used. It does not clear CurrentRID
    ''' itself, so it relies on CurrentBadge having reset it.
    ''' </summary>
    Public Function EmployeeIsIN() As Boolean
        EmployeeIsIN = False
        Try
            Using conn As New OleDbConnection(dbProvider)
                ' OleDb binds ? placeholders by position, so the parameter name given below does
                ' not matter.
                Dim sql As String = "SELECT RID,DateIn,TimeIn FROM In_Out where BadgeNumber=? and DateOut is null and TimeOut is null"
                Dim comm As New OleDbCommand(sql, conn)
                comm.Parameters.AddWithValue("@BadgeNumber", badge.Text)
                conn.Open()
                Dim reader As OleDbDataReader = comm.ExecuteReader(CommandBehavior.CloseConnection)
                While reader.Read()
                    CurrentRID = reader("RID")
                    EmployeeIsIN = True
                    Exit While
                End While
                conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function
    ''' <summary>
    ''' Main scan pipeline. It fills the Data labels from the Employees row for badge.Text, loads
    ''' the photo, and rejects badges outside their active window. It then records an entry or exit
    ''' and returns True only when SaveTransaction succeeds.
    ''' </summary>
    Public Function CurrentBadge() As Boolean
        CurrentBadge = False
        ' Cleared first so that a RID left over from an earlier scan cannot turn this scan into an
        ' update of someone else's row.
        CurrentRID = 0
        PictureBox1.Image = Nothing
        Try
            Using conn As New OleDbConnection(dbProvider)
                Dim sql As String = "SELECT * FROM Employees where BadgeNumber=?"
                Dim comm As New OleDbCommand(sql, conn)
                comm.Parameters.AddWithValue("@BadgeNumber", badge.Text)
                conn.Open()
                Dim reader As OleDbDataReader = comm.ExecuteReader(CommandBehavior.CloseConnection)

                ' The body runs once per matching row, so duplicate badge numbers would each be
                ' processed; Exit While on an inactive badge stops before anything is saved.
                While reader.Read()
                    If Not IsDBNull(reader("EmployeeFirstName")) Then Data0.Text = Trim(reader("EmployeeFirstName"))
                    If Not IsDBNull(reader("EmployeeFamilyName")) Then Data1.Text = Trim(reader("EmployeeFamilyName"))
                    If Not IsDBNull(reader("Company")) Then Data2.Text = Trim(reader("Company"))
                    If Not IsDBNull(reader("BusinessUnit")) Then Data3.Text = Trim(reader("BusinessUnit"))
                    If Not IsDBNull(reader("Department")) Then Data4.Text = Trim(reader("Department"))

                    Dim EmployeeNumber As String = ""
                    If Not IsDBNull(reader("EmployeeNumber")) Then EmployeeNumber = Trim(reader("EmployeeNumber"))
                    Data5.Text = Now
                    If Not IsDBNull(reader("EmployeePic")) Then
                        If reader("EmployeePic").ToString.Trim <> "" Then
                            ' The reader's EmployeePic value is only tested for emptiness; the
                            ' image itself is fetched again by GetPictureFromDB on a separate
                            ' connection.
                            GetPictureFromDB()
                        End If
                    End If
                    ' Non-24-hour badges are checked against a window held as HHmmss digit
                    ' strings. For example, 14:05:09 becomes "140509", which is 140509 as a number
                    ' and falls inside a window of "080000" to "160000"; From and To must hold
                    ' digits in that same form or CLng throws into the Catch.
                    If reader("BadgeActive24H") = False Then
                        Dim current As String = Format(Now.Hour, "00") & Format(Now.Minute, "00") & Format(Now.Second, "00")
                        Dim badgestart As String = ""
                        Dim badgeend As String = ""
                        If Not IsDBNull(reader("BadgeActiveFrom")) Then badgestart = reader("BadgeActiveFrom")
                        If Not IsDBNull(reader("BadgeActiveTo")) Then badgeend = reader("BadgeActiveTo")

                        ' A badge with either end of the window missing is treated as deactivated
                        ' rather than unrestricted.
                        If badgestart.Trim <> "" And badgeend.Trim <> "" Then
                            If CLng(current) < CLng(badgestart) Or CLng(current) > CLng(badgeend) Then
                                GroupBox2.ForeColor = Color.Red
                                GroupBox2.Text = "Badge in Inactive at this time"
                                Exit While
                            End If
                        Else
                            'Deactivated badge
                            GroupBox2.ForeColor = Color.Red
                            GroupBox2.Text = "Badge in Inactive"
                            Exit While
                        End If
                    End If
                    ' EmployeeIsIN runs on its own connection while this reader is still open.
                    ' With no open row the scan is an entry ("Ulaz"); otherwise it is an exit
                    ' ("Izlaz"), so successive scans of one badge alternate between inserting a
                    ' row and closing it.
                    If EmployeeIsIN() = False Then
                        If SaveTransaction(Data0.Text, Data1.Text, Data2.Text, Data3.Text, Data4.Text, EmployeeNumber, "Ulaz") Then CurrentBadge = True
                    Else
                        If SaveTransaction(Data0.Text, Data1.Text, Data2.Text, Data3.Text, Data4.Text, EmployeeNumber, "Izlaz") Then CurrentBadge = True
                    End If
                End While
                conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function
    ''' <summary>
    ''' Loads the photo bytes for badge.Text with ExecuteScalar; CurrentBadge calls it only after
    ''' seeing a non-null, non-empty EmployeePic.
    ''' </summary>
    Private Sub GetPictureFromDB()
        Try
            Using conn As New OleDbConnection(dbProvider)
                Dim sql As String = "select EmployeePic from Employees where BadgeNumber=?"
                Dim comm As New OleDbCommand(sql, conn)
                comm.Parameters.AddWithValue("@BadgeNumber", badge.Text)
                conn.Open()

                Dim employeepic() As Byte = comm.ExecuteScalar()
                If Not employeepic Is Nothing Then
                    ' The image reads from its stream for as long as it lives, so the stream is not disposed here.
                    Dim ms As New MemoryStream(employeepic, 0, employeepic.Length)
                    ms.Write(employeepic, 0, employeepic.Length)
                    ' The second argument asks GDI+ to apply the image's embedded color management
                    ' data.
                    PictureBox1.Image = Image.FromStream(ms, True)
                End If
                conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Writes one attendance event. An exit with a known RID stamps DateOut and TimeOut on that
    ''' row; anything else inserts a new row with DateIn and TimeIn. It returns True only when the
    ''' command ran, and it closes the form when the badge count is over the license.
    ''' </summary>
    Public Function SaveTransaction(ByVal EmployeeFirstName As String,
                         ByVal EmployeeFamilyName As String,
                         ByVal Company As String,
                         ByVal BusinessUnit As String,
                         ByVal Department As String,
                         ByVal EmployeeNumber As String,
                         ByVal UlazIzlaz As String) As Boolean
        SaveTransaction = False

        Try
            ' With the default of 3, up to three Employees rows pass this check; a fourth badge
            ' shows the licensing message and closes the form.
            If NumberOfBadges() <= NumberOfLicenses Then
                Dim sql As String

                Using conn As New OleDbConnection(dbProvider)
                    ' Dates and times are stored as text: the year, month and day are each
                    ' formatted to at least two digits and joined, and the time as HHmmss, so
                    ' 09:05:03 becomes "090503".
                    sql = "insert into In_Out (Company,BusinessUnit,Department,EmployeeNumber,EmployeeFirstName,EmployeeFamilyName,BadgeNumber,DateIn,TimeIn) values (?,?,?,?,?,?,?,'" & Format(Now.Year, "00") & Format(Now.Month, "00") & Format(Now.Day, "00") & "','" & Format(Now.Hour, "00") & Format(Now.Minute, "00") & Format(Now.Second, "00") & "')"
                    ' The title is set before the command runs, so a failed execute leaves
                    ' "Accepted" shown while the method returns False.
                    GroupBox2.Text = "Accepted IN"
                    ' An exit whose CurrentRID is 0 does not take this branch and falls back to
                    ' inserting a new entry row.
                    If UlazIzlaz = "Izlaz" And CurrentRID > 0 Then
                        sql = "update In_Out set DateOut='" & Format(Now.Year, "00") & Format(Now.Month, "00") & Format(Now.Day, "00") & "',TimeOut='" & Format(Now.Hour, "00") & Format(Now.Minute, "00") & Format(Now.Second, "00") & "' where RID=" & CurrentRID
                        GroupBox2.Text = "Accepted OUT"
                    End If
                    Dim comm As New OleDbCommand(sql, conn)
                    ' The update has no placeholders, so parameters are added only for the insert,
                    ' in the same order as its column list; If(x, "") turns Nothing into an empty
                    ' string.
                    If Not (UlazIzlaz = "Izlaz" And CurrentRID > 0) Then
                        comm.Parameters.AddWithValue("@Company", If(Company, ""))
                        comm.Parameters.AddWithValue("@BusinessUnit", If(BusinessUnit, ""))
                        comm.Parameters.AddWithValue("@Department", If(Department, ""))
                        comm.Parameters.AddWithValue("@EmployeeNumber", If(EmployeeNumber, ""))
                        comm.Parameters.AddWithValue("@EmployeeFirstName", If(EmployeeFirstName, ""))
                        comm.Parameters.AddWithValue("@EmployeeFamilyName", If(EmployeeFamilyName, ""))
                        comm.Parameters.AddWithValue("@BadgeNumber", badge.Text.Trim)
                    End If
                    conn.Open()
                    comm.ExecuteNonQuery()
                    conn.Close()
                End Using
                SaveTransaction = True
                ' Reset after a successful write so the next scan starts without an open-row
                ' reference.
                CurrentRID = 0
            Else
                MessageBox.Show("Over Licensing!" & vbNewLine & "Please contact us: support@vendor.example", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Close()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    ''' <summary>
    ''' Reads the input in steps of 7 characters. From each group it takes the three characters
    ''' starting at the group's second character, parses them as an integer, divides by 3 and
    ''' appends Chr of the result; a group whose middle digits are 195 yields Chr(65). Any parse or
    ''' Chr failure makes the whole result an empty string.
    ''' </summary>
    Public Function normalantx(ByVal kodirano As String) As String
        Dim dekodirano As String = String.Empty
        Try

            Dim ni As Integer
            For ni = 1 To Len(kodirano) Step 7
                Dim grupa As String = Mid(kodirano, ni + 1, 3)
                dekodirano = dekodirano + Chr(CInt(grupa) / 3)
            Next

        Catch ex As Exception
            dekodirano = String.Empty
        End Try

        Return dekodirano
    End Function
    ''' <summary>
    ''' Queries WMI Win32_Processor on the local machine and joins every ProcessorId with ", ";
    ''' Substring(2) strips the leading separator, and the result is empty when no processor is
    ''' returned.
    ''' </summary>
    Private Function CpuId() As String
        Dim computer As String = "."
        Dim wmi = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & computer & "\root\cimv2")
        Dim processors = wmi.ExecQuery("Select * from Win32_Processor")

        Dim cpu_ids As String = ""
        For Each cpu In processors
            cpu_ids = cpu_ids & ", " & cpu.ProcessorId
        Next

        If cpu_ids.Length > 0 Then cpu_ids = cpu_ids.Substring(2)
        Return cpu_ids

    End Function
    ''' <summary>
    ''' Opens the application key in the 64-bit HKLM view with write access. If it can be read, the
    ''' key is closed and GetRegister runs; otherwise the key and settings.dta are created, and
    ''' GetRegister is not called during that first run. Creating the key needs write access to
    ''' HKLM; any failure ends in the warning box.
    ''' </summary>
    Private Sub GetApplicationRegistry()
        Try
            Dim basekey As Microsoft.Win32.RegistryKey
            Dim appkey As Microsoft.Win32.RegistryKey
            Dim companyname As String
            basekey = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry64)
            appkey = basekey.OpenSubKey("SOFTWARE\VELDAZO_Int\AMW", True)
            Try
                ' When the subkey is absent, OpenSubKey returns Nothing and this call throws,
                ' which routes execution to the creation branch.
                companyname = appkey.GetValue("Name")
                appkey.Close()
                GetRegister()
            Catch ex As Exception
                'if the key doesn't exist, we'll get an exception
                appkey = basekey.OpenSubKey("SOFTWARE", True)
                appkey.CreateSubKey("VELDAZO_Int\AMW")
                appkey = basekey.OpenSubKey("SOFTWARE\VELDAZO_Int\AMW", True)
                appkey.SetValue("Name", "Attendance Manager")
                appkey.SetValue("Version", Application.ProductVersion)
                ' The first-run timestamp "sd" is what GetRegister later uses to measure the trial
                ' period.
                appkey.SetValue("sd", DateTime.Now)
                appkey.SetValue("Warning", "Please note: If you change the values here, it can lock this application forever on your machine.")
                appkey.Close()

                ' Written in the same run as "sd", so the file's last-write date and the stored
                ' date start out equal, which GetRegister's trial check relies on.
                FileOpen(1, Application.StartupPath & "\settings.dta", OpenMode.Output)
                Print(1, "[Attendance Manager]" & vbNewLine)
                Print(1, "678230923471231245" & vbNewLine)
                Print(1, "906543678123" & vbNewLine)
                FileClose(1)
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Chooses one of three modes from the License value: empty means trial, one fixed code means a
    ''' temporary license, and anything else is decoded with normalantx. Any mismatch clears License
    ''' and calls End, which terminates the whole application.
    ''' </summary>
    Public Sub GetRegister()
        Try
            Dim basekey As Microsoft.Win32.RegistryKey
            Dim appkey As Microsoft.Win32.RegistryKey
            basekey = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry64)

            appkey = basekey.OpenSubKey("SOFTWARE\VELDAZO_Int\AMW", True)
            License = appkey.GetValue("License", "")
            ' If "sd" is missing, the fallback is 35 days before today; DateSerial rolls a
            ' negative day back into earlier months.
            Dim oldsd As Date = appkey.GetValue("sd", DateSerial(Now.Year, Now.Month, Now.Day - 35))
            If License.Trim = "" Then
                'Trial verzija
                If oldsd.Date <> Now.Date Then
                    Me.Text = Me.Text & " - Trial version"
                    Dim currentdate As Date = DateSerial(2000, 1, 1)
                    If System.IO.File.Exists(Application.StartupPath & "\settings.dta") Then
                        currentdate = System.IO.File.GetLastWriteTime(Application.StartupPath & "\settings.dta").Date
                    End If

                    ' The trial is marked over when more than 15 days have passed since "sd", or
                    ' when settings.dta was last written on a different date than "sd".
                    If oldsd.Date.AddDays(15) < Now.Date Or oldsd.Date <> currentdate Then
                        frmTrial.over_ = True
                    End If
                    ' This form is disabled and frmTrial is shown on top of it.
                    Me.TopMost = False
                    Me.Enabled = False
                    frmTrial.TopMost = True
                    frmTrial.Show()
                End If
            ElseIf License.Trim = "373891244600342-TCL" Then

                ' A bdte in year 2000, the fallback, marks a temporary license that has not been
                ' started yet.
                Dim regdate As Date = appkey.GetValue("bdte", DateSerial(2000, 1, 1))
                ' First use: with no tlc.dta and an unset bdte, today's date is recorded and
                ' tlc.dta is created.
                If Not System.IO.File.Exists(Application.StartupPath & "\tlc.dta") And DateAndTime.Year(regdate) = 2000 Then
                    appkey.SetValue("bdte", Now.Date)
                    FileOpen(1, Application.StartupPath & "\tlc.dta", OpenMode.Output)
                    Print(1, "[Attendance Manager]" & vbNewLine)
                    Print(1, "373891244600342-TCL" & vbNewLine)
                    Print(1, "76858587587768768" & vbNewLine)
                    FileClose(1)
                Else
                    Dim currentdate As Date = DateSerial(2000, 1, 1)
                    If System.IO.File.Exists(Application.StartupPath & "\tlc.dta") Then
                        currentdate = System.IO.File.GetCreationTime(Application.StartupPath & "\tlc.dta").Date
                    End If

                    ' The creation date of tlc.dta must match the recorded start date; otherwise
                    ' License and bdte are cleared.
                    If regdate.Date <> currentdate.Date Then

                        appkey.SetValue("License", "")
                        appkey.SetValue("bdte", DateSerial(2000, 1, 1))
                        MessageBox.Show("Wrong license code!" & vbNewLine & "Plesae contact support", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End
                    End If
                    ' The temporary license lasts 15 days: with bdte on day 1, the limit is day
                    ' 16, so the application ends from day 17 on.
                    If Now.Date > regdate.Date.AddDays(15) Then

                        appkey.SetValue("License", "")
                        appkey.SetValue("bdte", DateSerial(2000, 1, 1))
                        MessageBox.Show("You need to contact support@vendor.example to get your license code!" & vbNewLine & "Temporary license is valid for 2 weeks and has been expired." & vbNewLine & "Plesae contact support", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End

                    End If
                End If
            Else
                ' The decoded text must contain the separator "^&@". Field 1 must equal cID, and
                ' field 0 divided by 3 must equal field 2 divided by 4. For example, fields "30"
                ' and "40" give 10 = 10, and NumberOfLicenses becomes 10. Non-numeric fields or a
                ' missing third field throw into the outer Catch, which shows the message without
                ' ending the application.
                Dim licneznum As String = normalantx(License.Trim)
                If InStr(licneznum, "^&@") > 0 Then
                    Dim delovi() As String = Split(licneznum, "^&@")
                    If cID <> delovi(1) Then
                        appkey.SetValue("License", "")
                        MessageBox.Show("Wrong license code!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End
                    Else
                        If (CDbl(delovi(0)) / 3 = CDbl(delovi(2)) / 4) Then
                            kpljn_ = True
                            NumberOfLicenses = CDbl(delovi(0)) / 3
                            ' Timer2 is enabled here, after a decoded license passes.
                            Timer2.Enabled = True
                        Else
                            MessageBox.Show("Wrong license code!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End
                        End If
                    End If
                Else
                    appkey.SetValue("License", "")
                    MessageBox.Show("Wrong license code!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End
                End If
            End If
            ' Not reached when End has already terminated the application.
            appkey.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    Private Sub frmInOutScan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            TextBox1.Focus()
            GetApplicationRegistry()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
    ''' <summary>
    ''' Clears only Labels that are direct children of GroupBox2 and whose names start with "Data",
    ''' along with the photo and title.
    ''' </summary>
    Public Sub ClearAll()
        For Each control As Control In GroupBox2.Controls
            If TypeOf control Is Label Then
                If control.Name.StartsWith("Data") Then control.Text = ""
            End If
        Next
        PictureBox1.Image = Nothing

        RecordExist = False
        GroupBox2.ForeColor = Color.Black
        GroupBox2.Text = "Scan Badge"
    End Sub
    Public Function OcistiText(ByVal Tekst As String) As String
        OcistiText = ""
        Try
            ' Doubles single quotes so that text can sit inside a single-quoted SQL literal.
            Dim newdata As String = Replace(Tekst, "'", "''")
            newdata = Replace(newdata, Chr(34), Chr(34))
            OcistiText = newdata
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    ''' <summary>
    ''' Works as a one-shot timer: it stops itself, then clears the last scan's display.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        ClearAll()
    End Sub
    ''' <summary>
    ''' Updates the clock on each tick. While the slider is at 0 (scan mode), it pulls focus back to
    ''' TextBox1 so scans are not lost. After the form has lost focus, it activates each process
    ''' with the given name and sends an empty key string, once per loss.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        TimeNow.Text = Now
        If ScanEnabled.Value = 0 Then

            If FocusIsLost Then
                FocusIsLost = False
                If Process.GetProcessesByName("Attendance Manager For Windows").Length >= 1 Then
                    Dim procesi() As Process = Process.GetProcessesByName("Attendance Manager For Windows")
                    For Each pro As Process In procesi
                        AppActivate(pro.Id)
                        SendKeys.SendWait("")
                    Next
                End If
            End If
            TextBox1.Focus()
        Else
            ScanEnabled.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Only records the loss of focus; Timer2 acts on it.
    ''' </summary>
    Private Sub frmInOutScan_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        FocusIsLost = True
    End Sub
    ''' <summary>
    ''' Slider at 0 means scan mode: the setup and report buttons are disabled and the form stays on
    ''' top. Any other value enables the buttons and releases top-most.
    ''' </summary>
    Private Sub ScanEnabled_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanEnabled.Scroll
        If ScanEnabled.Value = 0 Then
            TextBox1.Focus()
            Button1.Enabled = False
            Button2.Enabled = False
            Me.TopMost = True
        Else
            Button1.Enabled = True
            Button2.Enabled = True
            Me.TopMost = False
        End If

    End Sub
    ''' <summary>
    ''' Disables this form while badge setup is shown on top of it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmBadgeSetup.Show()
        Me.Enabled = False
        frmBadgeSetup.TopMost = True
    End Sub

    ''' <summary>
    ''' Disables this form while the report form is shown on top of it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        frmReport.Show()
        Me.Enabled = False
        frmReport.TopMost = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

End Class
