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
        Dim objQuery As New System.Management.SelectQuery("Win32_processor")
        Dim objSearch As New System.Management.ManagementObjectSearcher(objQuery)
        For Each oReturn As ManagementObject In objSearch.Get
            sProcID = oReturn.Item("processorId").ToString
        Next
        Return sProcID
    End Function

    Public Function GetMotherBoardID() As String
        Dim sMBoardID As String = String.Empty
        Dim objQuery As SelectQuery = New SelectQuery("Win32_BaseBoard")
        Dim objSearch As ManagementObjectSearcher = New ManagementObjectSearcher(objQuery)
        For Each oReturn As ManagementObject In objSearch.Get()
            sMBoardID = oReturn("SerialNumber").ToString
        Next
        Return sMBoardID
    End Function

    Public Function GetHardDiskModel() As String
        Dim sHardModel As String = String.Empty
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
