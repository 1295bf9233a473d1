' Stand-in for the machine identifiers that Windows gives through WMI (Win32_Processor.ProcessorId
' and the disk's serial number). Mono's System.Management throws NotImplementedException, so these
' are read from Linux instead: the processor's signature from /proc/cpuinfo, and the
' installation's machine id in place of the disk serial.
Imports System.IO

Public Class clsComputerInfo

    'Vendor, family, model and stepping of the first processor
    Public Shared Function GetProcessorId() As String
        Dim keys() As String = {"vendor_id", "cpu family", "model", "stepping"}
        Dim values = From line In File.ReadLines("/proc/cpuinfo").TakeWhile(Function(l) l.Trim() <> "")
                     Let pair = line.Split(":"c)
                     Where pair.Length = 2 AndAlso keys.Contains(pair(0).Trim())
                     Select pair(1).Trim()
        Return String.Join("-", values)
    End Function

    Public Shared Function GetHDSerial() As String
        If File.Exists("/etc/machine-id") Then Return File.ReadAllText("/etc/machine-id").Trim()
        Return Environment.MachineName
    End Function

End Class
