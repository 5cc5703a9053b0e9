<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts with no registry key of the program's, no settings.dta and a new database, and
''' ends with every form it opened disposed.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    ''' <summary>
    ''' Deleted before each test so the program starts as if newly installed.
    ''' </summary>
    Protected Shared ReadOnly Settings As String = IO.Path.Combine(Application.StartupPath, "settings.dta")
    Private Const KeyPath As String = "SOFTWARE\VELDAZO_Int\AMW"
    Private ReadOnly dbProvider As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data\amgp.mdb"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this cleanup runs before every one. Tests run
    ''' one at a time, so no two share the database or the registry at once.
    ''' </summary>
    Public Sub New()
        ' False makes a missing key no error, just as File.Delete accepts a missing file.
        BaseKey().DeleteSubKeyTree(KeyPath, False)
        IO.File.Delete(Settings)
        ' The pattern also takes side files that begin with the database name, such as SQLite's
        ' -wal and -shm files. The OleDb stub rebuilds the database from its schema at the next
        ' Open.
        For Each file As String In IO.Directory.GetFiles(IO.Path.Combine(Application.StartupPath, "Data"), "amgp.mdb*")
            IO.File.Delete(file)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Reset so that a test which marked the trial over does not pass that on to the next.
        frmTrial.over_ = False
        ' Copied to a list first, since each disposed form leaves OpenForms during the loop.
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
    End Sub

    Private Shared Function BaseKey() As Microsoft.Win32.RegistryKey
        ' The 64-bit view gives the same key path whatever the bitness of the test process.
        Return Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry64)
    End Function

    Protected Shared Function AppKey() As Microsoft.Win32.RegistryKey
        Return BaseKey().CreateSubKey(KeyPath)
    End Function

    ''' <summary>
    ''' Values fill the "?" placeholders in order and their names go unused. The result is the first
    ''' column of the first row; the method also runs inserts and deletes whose result is ignored.
    ''' </summary>
    Protected Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using conn As New OleDbConnection(dbProvider)
            Dim comm As New OleDbCommand(sql, conn)
            For Each value As Object In values
                comm.Parameters.AddWithValue("", value)
            Next
            conn.Open()
            Return comm.ExecuteScalar()
        End Using
    End Function

    Protected Sub AddBadge(ByVal badge As String, Optional ByVal active24h As Boolean = True, Optional ByVal from As String = "", Optional ByVal till As String = "", Optional ByVal picture() As Byte = Nothing)
        ' With no column list, the values follow the table's column order: badge, first name,
        ' family name, company, unit, department, employee number, picture, active 24 hours, from,
        ' till.
        Scalar("insert into Employees values (?,?,?,'ACME','Ops','Gate','E1',?,?,?,?)", badge, "First" & badge, "Last" & badge,
               If(picture Is Nothing, CObj(DBNull.Value), picture), active24h, from, till)
    End Sub

    Protected Shared Sub Start()
        frmInOutScan.Show()
        ' Lets the form's load and first paint run before the test goes on.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' What the scanner does: the badge number typed into the hidden box, then Enter.
    ''' </summary>
    Protected Shared Sub Scan(ByVal badge As String)
        frmInOutScan.TextBox1.Text = badge
        ' OnKeyDown is protected, so it is invoked through reflection to raise KeyDown as a real
        ' key press does.
        Raise(frmInOutScan.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Moves the ON/OFF switch as a user drags it.
    ''' </summary>
    Protected Shared Sub Switch(ByVal off As Boolean)
        ' 1 is OFF and 0 is ON. Setting Value alone raises no Scroll, so OnScroll is invoked as a
        ' drag would.
        frmInOutScan.ScanEnabled.Value = If(off, 1, 0)
        Raise(frmInOutScan.ScanEnabled, "OnScroll", EventArgs.Empty)
    End Sub

    Protected Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Runs the action, answers a MessageBox it shows with the named button, and gives back the
    ''' box's text, or Nothing when none showed.
    ''' </summary>
    Protected Shared Function Answered(ByVal button As String, ByVal action As Action) As String
        Dim message As String = Nothing
        ' A Windows Forms timer ticks on the UI thread, so it still runs inside the message loop
        ' of the box that blocks action; it checks every 50 ms.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' The box is found by its class name and its text read from a private field, so
                ' this depends on MessageBox showing a form named MessageBoxForm with a
                ' msgbox_text field.
                Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If box Is Nothing Then Exit Sub
                ' Stopped before the click, so no later tick touches the box as it closes.
                timer.Stop()
                message = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                box.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
            End Sub
        timer.Start()
        Try
            action()
        Finally
            ' Disposed even when action throws; if no box appeared, message is still Nothing.
            timer.Dispose()
        End Try
        Return message
    End Function

    Protected Shared Function Png() As Byte()
        ' A 4 by 4 bitmap saved as PNG gives bytes that Image.FromStream decodes, for tests that
        ' need a picture.
        Using picture As New Bitmap(4, 4), stream As New IO.MemoryStream()
            picture.Save(stream, Imaging.ImageFormat.Png)
            Return stream.ToArray()
        End Using
    End Function

End Class
