' Stand-in for System.Management, whose WMI Mono can't serve: the few members that Main.vb calls,
' answering its two queries from this machine (lscpu, /proc/cpuinfo and /proc/stat).

Public Class ManagementScope

    Public Sub New(ByVal path As String)
    End Sub

    Public Sub Connect()
    End Sub

End Class

Public Class ObjectQuery

    Public ReadOnly QueryString As String

    Public Sub New(ByVal queryString As String)
        Me.QueryString = queryString
    End Sub

End Class

Public Class ManagementObject

    Private ReadOnly Properties As Dictionary(Of String, Object)

    Public Sub New(ByVal properties As Dictionary(Of String, Object))
        Me.Properties = properties
    End Sub

    Default Public ReadOnly Property Item(ByVal name As String) As Object
        Get
            Return Properties(name)
        End Get
    End Property

End Class

' What [Get] returns. Its objects hold plain values, so Dispose has nothing to release.
Public Class ManagementObjectCollection
    Inherits List(Of ManagementObject)
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class

Public Class ManagementObjectSearcher
    Inherits System.ComponentModel.Component

    Private ReadOnly Query As String

    ' Busy and total jiffies of each /proc/stat line at the previous query.
    Private Shared ReadOnly LastTimes As New Dictionary(Of String, Long())

    Public Sub New(ByVal scope As ManagementScope, ByVal query As ObjectQuery)
        Me.New(query.QueryString)
    End Sub

    Public Sub New(ByVal queryString As String)
        Query = queryString
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Select Case LCase(Trim(Mid(Query, InStr(LCase(Query), " from ") + 6)))
            Case "win32_processor"
                Return Processors()
            Case "win32_perfformatteddata_perfos_processor"
                Return ProcessorTimes()
        End Select
        Throw New NotSupportedException(Query)
    End Function

    ' One object per processor package (socket).
    Private Shared Function Processors() As ManagementObjectCollection
        Dim fields As New Dictionary(Of String, String)
        For Each line As String In Split(Lscpu("") & vbLf & File.ReadAllText("/proc/cpuinfo"), vbLf)
            Dim colon As Integer = InStr(line, ":")
            Dim key As String = Left(line, Math.Max(colon - 1, 0)).Trim()
            If colon > 0 AndAlso Not fields.ContainsKey(key) Then fields(key) = Mid(line, colon + 1).Trim()
        Next
        Dim field = Function(name As String) If(fields.ContainsKey(name), fields(name), "")
        Dim mhz As String = field("CPU max MHz")
        If mhz = "" Then mhz = field("cpu MHz")

        ' Rows of "CPU,Core,Socket", one per logical processor.
        Dim rows = From line In Split(Lscpu("-p=CPU,CORE,SOCKET"), vbLf)
                   Where line <> "" AndAlso Not line.StartsWith("#")
                   Select Split(line, ",")
        Dim result As New ManagementObjectCollection
        For Each package In rows.GroupBy(Function(row) row(2))
            result.Add(New ManagementObject(New Dictionary(Of String, Object) From {
                {"Name", field("Model name")},
                {"Manufacturer", field("Vendor ID")},
                {"MaxClockSpeed", CInt(Val(mhz))},
                {"NumberOfLogicalProcessors", package.Count()},
                {"NumberOfCores", package.Select(Function(row) row(1)).Distinct().Count()}}))
        Next
        Return result
    End Function

    ' One object per logical processor ("0", "1", ...) and "_Total", each with the whole percent
    ' of busy time since the previous query.
    Private Shared Function ProcessorTimes() As ManagementObjectCollection
        Dim result As New ManagementObjectCollection
        Dim lines = File.ReadAllLines("/proc/stat").Where(Function(l) l.StartsWith("cpu")).ToList()
        ' The first line, "cpu", is the whole machine: _Total goes last, as WMI lists it.
        For Each line As String In lines.Skip(1).Concat(lines.Take(1))
            Dim parts() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            ' user nice system idle iowait irq softirq steal: idle and iowait are the idle part.
            Dim times() As Long = parts.Skip(1).Take(8).Select(Function(p) CLng(p)).ToArray()
            Dim total As Long = times.Sum()
            Dim busy As Long = total - times(3) - times(4)
            Dim last() As Long = If(LastTimes.ContainsKey(parts(0)), LastTimes(parts(0)), New Long() {0, 0})
            LastTimes(parts(0)) = New Long() {busy, total}
            Dim percent As Integer = If(total > last(1), CInt(100 * (busy - last(0)) / (total - last(1))), 0)
            Dim name As String = If(parts(0) = "cpu", "_Total", Mid(parts(0), 4))
            result.Add(New ManagementObject(New Dictionary(Of String, Object) From {
                {"Name", name}, {"PercentProcessorTime", percent}}))
        Next
        Return result
    End Function

    Private Shared Function Lscpu(ByVal arguments As String) As String
        Dim info As New ProcessStartInfo("lscpu", arguments)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.EnvironmentVariables("LC_ALL") = "C"
        Using lscpuProcess As Process = Process.Start(info)
            Return lscpuProcess.StandardOutput.ReadToEnd()
        End Using
    End Function

End Class
