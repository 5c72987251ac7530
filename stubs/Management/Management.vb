' Stand-in for WMI (System.Management), which Mono doesn't implement: SecureMe's disk and CPU ids, read from Linux.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Global.System.Management
    Public Class PropertyData
        Public Property Value As Object
    End Class

    Public Class ManagementObject
        Public ReadOnly Properties As New Dictionary(Of String, PropertyData)
        ' CPUID leaf 1 EDX bits 0 to 31 under their /proc/cpuinfo flag names (bits 10 and 20 are reserved).
        Private Shared ReadOnly EdxFlags() As String = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", Nothing, "sep", "mtrr", "pge", "mca", "cmov", "pat", "pse36", "pn", "clflush", Nothing, "dts", "acpi", "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe"}

        Public Sub New(ByVal path As String)
            Select Case path.Split("."c)(0)
                Case "Win32_LogicalDisk"
                    ' Any drive is the root filesystem; its statfs f_fsid (ext4 derives it from the UUID) gives the 8 hex digits.
                    Dim buf(119) As Byte
                    If statfs("/", buf) <> 0 Then Throw New IOException("statfs / failed")
                    Properties("VolumeSerialNumber") = New PropertyData With {.Value = BitConverter.ToUInt32(buf, 56).ToString("X8")}
                Case "Win32_Processor"
                    ' As on Windows: CPUID leaf 1 EDX (feature flags) then EAX (signature), 16 hex digits, from the first CPU.
                    Dim info As New Dictionary(Of String, String)
                    For Each line In File.ReadLines("/proc/cpuinfo").TakeWhile(Function(l) l <> "")
                        info(line.Substring(0, line.IndexOf(":"c)).Trim) = line.Substring(line.IndexOf(":"c) + 1).Trim
                    Next
                    Dim flags = info("flags").Split(" "c)
                    Dim edx As UInteger
                    For bit = 0 To 31
                        If flags.Contains(EdxFlags(bit)) Then edx = edx Or (1UI << bit)
                    Next
                    Dim family = CInt(info("cpu family")), model = CInt(info("model"))
                    Dim eax = CInt(info("stepping")) Or (model And 15) << 4 Or Math.Min(family, 15) << 8 Or (model >> 4) << 16 Or Math.Max(family - 15, 0) << 20
                    Properties("ProcessorId") = New PropertyData With {.Value = edx.ToString("X8") & eax.ToString("X8")}
            End Select
        End Sub

        <DllImport("libc")>
        Private Shared Function statfs(ByVal path As String, <Out> ByVal buf As Byte()) As Integer
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementClass
        Private ReadOnly ClassName As String

        Public Sub New(ByVal path As String)
            ClassName = path
        End Sub

        ' One instance, as for a single-socket machine.
        Public Function GetInstances() As ManagementObjectCollection
            Return New ManagementObjectCollection From {New ManagementObject(ClassName & ".DeviceID=""CPU0""")}
        End Function
    End Class
End Namespace
