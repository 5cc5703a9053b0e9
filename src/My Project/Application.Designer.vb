Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Attendance_Manager_For_Windows.frmInOutScan
        End Sub
    End Class
End Namespace
