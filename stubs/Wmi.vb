' Stand-in for the WMI moniker that frmInOutScan.CpuId opens with GetObject("winmgmts:...") where
' there is no COM: it answers the Win32_Processor query from /proc/cpuinfo, one processor for each
' physical processor, its ProcessorId built from that processor's identification lines.
Public Module WmiMoniker

    Public Function GetObject(ByVal PathName As String) As Object
        Return New WmiService()
    End Function

End Module

Public Class WmiService

    ' The lines that identify a processor's make and revision (x86 first, then Arm).
    Private Shared ReadOnly IdLines() As String = {"vendor_id", "cpu family", "model", "stepping",
        "CPU implementer", "CPU architecture", "CPU variant", "CPU part", "CPU revision"}

    Public Function ExecQuery(ByVal query As String) As List(Of Win32_Processor)
        If Not query.EndsWith("Win32_Processor", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException(query)
        Dim processors As New List(Of Win32_Processor)
        Dim physical As New List(Of String)
        ' Each logical processor is a block of "name : value" lines ending in a blank line.
        For Each block As String In IO.File.ReadAllText("/proc/cpuinfo").Split({vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim id As String = ""
            Dim physicalId As String = "0"
            For Each line As String In block.Split(vbLf)
                Dim pair() As String = line.Split(":"c)
                If pair.Length < 2 Then Continue For
                Dim name As String = pair(0).Trim()
                Dim value As String = pair(1).Trim()
                If name = "physical id" Then physicalId = value
                If Array.IndexOf(IdLines, name) >= 0 Then
                    Dim number As Long
                    If Long.TryParse(value, number) Then value = number.ToString("X2")
                    If value.StartsWith("0x") Then value = value.Substring(2).ToUpper()
                    id &= value
                End If
            Next
            If id <> "" And Not physical.Contains(physicalId) Then
                physical.Add(physicalId)
                processors.Add(New Win32_Processor(id))
            End If
        Next
        Return processors
    End Function

End Class

Public Class Win32_Processor

    Public ReadOnly Property ProcessorId As String

    Public Sub New(ByVal processorId As String)
        Me.ProcessorId = processorId
    End Sub

End Class
