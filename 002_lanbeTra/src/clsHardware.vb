Imports System.Management

Public Class clsHardware

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The loop keeps the last processor's ID and returns an empty string if no rows come back. A
    ''' null processorId throws on ToString.
    ''' </summary>
    Public Shared Function GetProcessorID() As String
        Dim sProcID As String = String.Empty
        ' Mono has no WMI: there the ID is made as Windows makes it from CPUID 1, EDX (the features that Linux lists first
        ' among the flags in /proc/cpuinfo, one bit each) and EAX (family, model and stepping) in hex; "" on other processors.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            Dim dInfo = IO.File.ReadAllLines("/proc/cpuinfo").TakeWhile(Function(s) s.Trim <> "").Where(Function(s) s.Contains(":")).ToDictionary(Function(s) s.Split(":"c)(0).Trim, Function(s) s.Substring(s.IndexOf(":") + 1).Trim)
            If Not dInfo.ContainsKey("flags") Then Return sProcID
            Dim sBits() As String = "fpu vme de pse tsc msr pae mce cx8 apic - sep mtrr pge mca cmov pat pse36 pn clflush - dts acpi mmx fxsr sse sse2 ss ht tm ia64 pbe".Split(" "c)
            Dim lEDX As Long = dInfo("flags").Split(" "c).Where(Function(f) sBits.Contains(f)).Sum(Function(f) 1L << Array.IndexOf(sBits, f))
            Dim iFamily As Integer = dInfo("cpu family"), iModel As Integer = dInfo("model")
            Return lEDX.ToString("X8") & (Math.Max(iFamily - 15, 0) << 20 Or (iModel >> 4) << 16 Or Math.Min(iFamily, 15) << 8 Or (iModel And 15) << 4 Or CInt(dInfo("stepping"))).ToString("X8")
        End If
        Dim objQuery As New System.Management.SelectQuery("Win32_processor")
        Dim objSearch As New System.Management.ManagementObjectSearcher(objQuery)
        For Each oReturn As ManagementObject In objSearch.Get
            sProcID = oReturn.Item("processorId").ToString
        Next
        Return sProcID
    End Function

    Public Function GetMotherBoardID() As String
        Dim sMBoardID As String = String.Empty
        ' Mono has no WMI: there Linux shows the board's serial in /sys/class/dmi/id (to root alone on most machines).
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            Try
                sMBoardID = IO.File.ReadAllText("/sys/class/dmi/id/board_serial").Trim
            Catch ex As Exception
            End Try
            Return sMBoardID
        End If
        Dim objQuery As SelectQuery = New SelectQuery("Win32_BaseBoard")
        Dim objSearch As ManagementObjectSearcher = New ManagementObjectSearcher(objQuery)
        For Each oReturn As ManagementObject In objSearch.Get()
            sMBoardID = oReturn("SerialNumber").ToString
        Next
        Return sMBoardID
    End Function

    Public Function GetHardDiskModel() As String
        Dim sHardModel As String = String.Empty
        ' Mono has no WMI: there Linux shows each disk's model in /sys/block/<name>/device/model.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            For Each sModel As String In IO.Directory.GetDirectories("/sys/block").OrderBy(Function(s) s).Select(Function(s) s & "/device/model").Where(AddressOf IO.File.Exists)
                sHardModel = IO.File.ReadAllText(sModel).Trim
            Next
            Return sHardModel
        End If
        Dim objQuery As SelectQuery = New SelectQuery("Win32_DiskDrive")
        Dim objSearch As ManagementObjectSearcher = New ManagementObjectSearcher(objQuery)
        ' Returns the model of the last disk listed.
        For Each oReturn As ManagementObject In objSearch.Get()
            sHardModel = oReturn("Model").ToString
        Next
        Return sHardModel
    End Function

    ''' <summary>
    ''' Only IDE disks whose MediaType contains "fixed" are considered. This value feeds
    ''' GetMachineID, so changing the filter changes every activation code.
    ''' </summary>
    Public Function GetHardDiskSerial() As String
        Dim sHardSerial As String = String.Empty
        ' Mono has no WMI: there the IDE (ATA) disks are listed by Linux as /dev/disk/by-id/ata-<model>_<serial>.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            If Not IO.Directory.Exists("/dev/disk/by-id") Then Return sHardSerial
            For Each sDisk As String In IO.Directory.GetFiles("/dev/disk/by-id", "ata-*").OrderBy(Function(s) s)
                If Not sDisk.Contains("-part") Then Return Trim(sDisk.Substring(sDisk.LastIndexOf("_") + 1))
            Next
            Return sHardSerial
        End If
        Dim objQuery As New ManagementObjectSearcher("select * from Win32_DiskDrive where InterfaceType = 'IDE'")
        For Each mObj As System.Management.ManagementBaseObject In objQuery.Get
            If mObj("MediaType").ToString.Trim.ToLower.Contains("fixed") Then
                ' Exit For belongs to the Else branch only. A DBNull serial sets "None" and the
                ' search continues; the first real serial ends it.
                If IsDBNull(mObj("SerialNumber")) Then sHardSerial = "None" Else sHardSerial = mObj("SerialNumber").ToString.Trim : Exit For
            End If
        Next
        Return Trim(sHardSerial)
    End Function

End Class
