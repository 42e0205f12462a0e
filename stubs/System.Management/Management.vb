' STAND-IN for Windows WMI (System.Management), used where there is no WMI (Mono on Linux).
' Only the members that Module1 calls. Win32_Processor answers one ProcessorId worked out from
' this machine's /proc/cpuinfo (x86: CPUID leaf 1 EDX and EAX; Arm: MIDR), Win32_ComputerSystem
' answers TotalPhysicalMemory, MemTotal of /proc/meminfo in bytes.
Imports System.IO

Public Class ManagementObjectSearcher
    Private ReadOnly query As String

    Public Sub New(queryString As String)
        query = queryString
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        ' "select * from Win32_Processor"：FROM 之后是类名
        Dim at = query.LastIndexOf(" from ", StringComparison.OrdinalIgnoreCase)
        ' Everything after the last " from " is taken as the class name. A WHERE clause therefore
        ' makes it an unknown class, and the select list is ignored; WMI honours both.
        Return New ManagementClass(query.Substring(at + 6).Trim()).GetInstances()
    End Function
End Class

Public Class ManagementClass
    Private ReadOnly className As String

    Public Sub New(path As String)
        className = path
    End Sub

    Public Function GetInstances() As ManagementObjectCollection
        Dim result As New ManagementObjectCollection
        Select Case className.ToLowerInvariant()
            Case "win32_processor"
                result.Add(New ManagementObject("ProcessorId", ProcessorId()))
            Case "win32_computersystem"
                result.Add(New ManagementObject("TotalPhysicalMemory", TotalPhysicalMemory()))
            Case Else
                ' Any other class throws here, where WMI would return that class's instances.
                Throw New NotSupportedException("Not answered by this stand-in: " & className)
        End Select
        Return result
    End Function

    Private Shared Function ProcessorId() As String
        ' 第一个处理器的各字段
        Dim info As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each line In File.ReadLines("/proc/cpuinfo")
            If line.Trim() = "" AndAlso info.Count > 0 Then Exit For
            Dim colon = line.IndexOf(":"c)
            If colon <= 0 Then Continue For
            Dim name = line.Substring(0, colon).Trim()
            If Not info.ContainsKey(name) Then info(name) = line.Substring(colon + 1).Trim()
        Next
        If info.ContainsKey("flags") Then
            ' x86：EDX 为特性位，EAX 为 family/model/stepping 签名
            Dim edxBits = "fpu vme de pse tsc msr pae mce cx8 apic - sep mtrr pge mca cmov pat pse36 pn clflush - dts acpi mmx fxsr sse sse2 ss ht tm ia64 pbe".Split(" "c)
            Dim flags = info("flags").Split(" "c)
            Dim edx As UInteger = 0
            For bit = 0 To 31
                If Array.IndexOf(flags, edxBits(bit)) >= 0 Then edx = edx Or (1UI << bit)
            Next
            Dim family = CUInt(info("cpu family")), model = CUInt(info("model"))
            Dim baseFamily = Math.Min(family, 15UI)
            Dim eax As UInteger = ((family - baseFamily) << 20) Or ((model >> 4) << 16) Or (baseFamily << 8) Or ((model And 15UI) << 4) Or CUInt(info("stepping"))
            Return edx.ToString("X8") & eax.ToString("X8")
        End If
        ' Arm：MIDR = implementer、variant、architecture、part、revision
        Dim midr As UInteger = (Hex32(info("CPU implementer")) << 24) Or (Hex32(info("CPU variant")) << 20) Or (15UI << 16) Or
            (Hex32(info("CPU part")) << 4) Or CUInt(info("CPU revision"))
        Return "00000000" & midr.ToString("X8")
    End Function

    Private Shared Function Hex32(text As String) As UInteger
        Return Convert.ToUInt32(text, 16)
    End Function

    Private Shared Function TotalPhysicalMemory() As ULong
        For Each line In File.ReadLines("/proc/meminfo")
            If line.StartsWith("MemTotal:") Then
                Return CULng(line.Substring(9).Replace("kB", "").Trim()) * 1024UL
            End If
        Next
        Return 0
    End Function
End Class

Public Class ManagementObjectCollection
    Inherits List(Of ManagementObject)
End Class

Public Class ManagementObject
    Private ReadOnly name As String
    Private ReadOnly value As Object

    Public Sub New(propertyName As String, propertyValue As Object)
        name = propertyName
        value = propertyValue
    End Sub

    Default Public ReadOnly Property Item(propertyName As String) As Object
        Get
            Return Properties(propertyName).Value
        End Get
    End Property

    Public ReadOnly Property Properties(propertyName As String) As PropertyData
        Get
            ' Each object carries only one property, and any other name throws ArgumentException.
            ' The real Win32 classes expose many properties.
            If Not String.Equals(propertyName, name, StringComparison.OrdinalIgnoreCase) Then
                Throw New ArgumentException("Not found: " & propertyName)
            End If
            Return New PropertyData With {.Value = value}
        End Get
    End Property
End Class

Public Class PropertyData
    Public Property Value As Object
End Class
