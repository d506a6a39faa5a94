' Stand-in for WMI (System.Management), which Mono does not implement: it answers the three
' classes VIP18 asks for from this Linux machine's own data. Win32_Processor.ProcessorId is
' rebuilt from /proc/cpuinfo (CPUID feature flags and signature, as Windows shows it),
' Win32_LogicalDisk.VolumeSerialNumber of "C:" is the root file system's id (stat -f /) and
' Win32_NetworkAdapter.MACAddress comes from /sys/class/net.

Module Wmi

    ' CPUID(1) EDX bits 0-31 as /proc/cpuinfo names them ("" = reserved bit).
    Private ReadOnly EdxFlags As String() = ("fpu vme de pse tsc msr pae mce cx8 apic  sep mtrr pge mca cmov " &
        "pat pse36 psn clflush  dts acpi mmx fxsr sse sse2 ss ht tm ia64 pbe").Split(" "c)

    ' The instances of a class, each a set of named properties.
    Function Instances(className As String) As List(Of Dictionary(Of String, Object))
        Select Case className.ToUpperInvariant()
            Case "WIN32_PROCESSOR"
                ' One instance per physical processor (blocks of /proc/cpuinfo with a new physical id).
                Dim result As New List(Of Dictionary(Of String, Object))
                Dim seen As New HashSet(Of String)
                For Each block In File.ReadAllText("/proc/cpuinfo").Split({vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    Dim info = block.Split(ChrW(10)).Where(Function(l) l.Contains(":")).ToDictionary(
                        Function(l) l.Substring(0, l.IndexOf(":"c)).Trim(), Function(l) l.Substring(l.IndexOf(":"c) + 1).Trim())
                    If Not seen.Add(If(info.ContainsKey("physical id"), info("physical id"), "")) Then Continue For
                    Dim family = CInt(info("cpu family")), model = CInt(info("model"))
                    Dim flags = info("flags").Split(" "c)
                    Dim edx As Long = 0
                    For bit = 0 To 31
                        If EdxFlags(bit) <> "" AndAlso flags.Contains(EdxFlags(bit)) Then edx = edx Or (1L << bit)
                    Next
                    Dim eax As Long = CInt(info("stepping")) Or (model And 15) << 4 Or Math.Min(family, 15) << 8 Or
                        (model >> 4) << 16 Or Math.Max(family - 15, 0) << 20
                    result.Add(New Dictionary(Of String, Object) From {{"ProcessorId", edx.ToString("X8") & eax.ToString("X8")}})
                Next
                Return result
            Case "WIN32_LOGICALDISK"
                Dim stat As New Diagnostics.ProcessStartInfo("stat", "-f -c %i /") With {.UseShellExecute = False, .RedirectStandardOutput = True}
                Dim fsid As String
                Using p = Diagnostics.Process.Start(stat)
                    fsid = p.StandardOutput.ReadToEnd().Trim().ToUpperInvariant()
                    p.WaitForExit()
                End Using
                ' Only the drive C: is listed, and it has just DeviceID and VolumeSerialNumber,
                ' whereas WMI lists every logical disk with many more properties.
                Return New List(Of Dictionary(Of String, Object)) From {
                    New Dictionary(Of String, Object) From {{"DeviceID", "C:"}, {"VolumeSerialNumber", fsid}}}
            Case "WIN32_NETWORKADAPTER"
                ' An all-zero address (loopback) is no hardware address: WMI gives Null for it.
                Return Directory.GetDirectories("/sys/class/net").OrderBy(Function(d) d).Select(
                    Function(d)
                        Dim mac = File.ReadAllText(Path.Combine(d, "address")).Trim().ToUpperInvariant()
                        Return New Dictionary(Of String, Object) From {
                            {"Name", Path.GetFileName(d)}, {"MACAddress", If(mac.Trim("0"c, ":"c) = "", Nothing, mac)}}
                    End Function).ToList()
        End Select
        ' An unknown class throws ArgumentException here, where System.Management throws
        ' ManagementException.
        Throw New ArgumentException("Invalid class " & className)
    End Function

End Module

Public Class PropertyData
    Public ReadOnly Property Value As Object

    Friend Sub New(value As Object)
        Me.Value = value
    End Sub
End Class

Public Class PropertyDataCollection
    Private ReadOnly Values As Dictionary(Of String, Object)

    Friend Sub New(values As Dictionary(Of String, Object))
        Me.Values = values
    End Sub

    Default Public ReadOnly Property Item(propertyName As String) As PropertyData
        Get
            ' A property name the instance lacks throws KeyNotFoundException here, where
            ' System.Management throws ManagementException.
            Return New PropertyData(Values(propertyName))
        End Get
    End Property
End Class

Public Class ManagementObject
    Public ReadOnly Property Properties As PropertyDataCollection

    Friend Sub New(values As Dictionary(Of String, Object))
        Properties = New PropertyDataCollection(values)
    End Sub

    ' path: Class.Key="Value", e.g. Win32_LogicalDisk.DeviceID="C:".
    Public Sub New(path As String)
        Dim dot = path.IndexOf("."c), eq = path.IndexOf("="c)
        Dim key = path.Substring(dot + 1, eq - dot - 1), value = path.Substring(eq + 1).Trim(""""c)
        Properties = New PropertyDataCollection(Instances(path.Substring(0, dot)).First(Function(i) CStr(i(key)) = value))
    End Sub

    Default Public ReadOnly Property Item(propertyName As String) As Object
        Get
            Return Properties(propertyName).Value
        End Get
    End Property

    ''' <summary>
    ''' Dispose does nothing here, while System.Management's releases the underlying WMI object.
    ''' </summary>
    Public Sub Dispose()
    End Sub
End Class

Public Class ManagementObjectCollection
    Implements IEnumerable
    Private ReadOnly Objects As List(Of ManagementObject)

    Friend Sub New(className As String)
        Objects = Instances(className).Select(Function(i) New ManagementObject(i)).ToList()
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Objects.GetEnumerator()
    End Function
End Class

Public Class ManagementClass
    Private ReadOnly ClassName As String

    Public Sub New(path As String)
        ClassName = path
    End Sub

    Public Function GetInstances() As ManagementObjectCollection
        Return New ManagementObjectCollection(ClassName)
    End Function
End Class

Public Class ManagementObjectSearcher
    Private ReadOnly ClassName As String

    ' queryString: Select * From Class.
    Public Sub New(queryString As String)
        ' Only the last word of the query is kept, so any WHERE clause or property list is not
        ' applied, unlike System.Management, which runs the whole WQL query.
        ClassName = queryString.Split(" "c).Last()
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Return New ManagementObjectCollection(ClassName)
    End Function
End Class
