' Maps and unmaps network shares through the Windows mpr.dll functions. ConnectDrive fills a
' NETRESOURCE for a disk share and passes it to WNetAddConnection2. DisconnectDrive calls
' WNetCancelConnection2. Any non-zero status from either call is raised as a Win32Exception. The
' connect and disconnect dialogs are declared for callers to use directly.
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Public Class clsNetwork

    Public Enum enuDialogType
        Connect = 1
        Disconnect = 2
    End Enum

    ''' <summary>
    ''' Sequential layout keeps the fields in the order the native structure expects; the strings go
    ''' as ANSI pointers under Declare Ansi.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Structure NETRESOURCE
        Public dwScope As Integer
        Public dwType As Integer
        Public dwDisplayType As Integer
        Public dwUsage As Integer
        Public LocalName As String
        Public RemoteName As String
        Public Comment As String
        Public Provider As String
    End Structure

    Private Const RESOURCETYPE_DISK As Integer = 1

    ''' <summary>
    ''' The password comes before the user name, matching the native argument order; callers passing
    ''' them the other way round fail the logon.
    ''' </summary>
    Public Declare Ansi Function WNetAddConnection2 Lib "mpr.dll" Alias "WNetAddConnection2A" (ByRef netResource As NETRESOURCE,
                                              ByVal password As String,
                                              ByVal Username As String,
                                              ByVal Flag As Integer) As Integer


    Public Declare Ansi Function WNetCancelConnection2 Lib "mpr.dll" Alias "WNetCancelConnection2A" (ByVal lpName As String,
                                                ByVal dwFlags As Integer,
                                                ByVal fForce As Integer) As Integer

    Public Declare Ansi Function WNetDisconnectDialog Lib "mpr" (ByVal hwnd As Integer,
                                               ByVal dwType As Integer) As Integer

    Public Declare Ansi Function WNetConnectionDialog Lib "mpr" (ByVal hwnd As Integer,
                                               ByVal dwType As Integer) As Integer

    Public Sub ConnectDrive(pRemoteName As String, pLocalName As String, pUsername As String, pPassword As String)
        Dim netRes As NETRESOURCE

        netRes.dwScope = 2
        netRes.dwType = RESOURCETYPE_DISK
        netRes.dwDisplayType = 3
        ' An empty or Nothing local name makes a connection with no drive letter.
        netRes.LocalName = pLocalName
        netRes.RemoteName = pRemoteName
        netRes.dwUsage = 0
        netRes.Comment = Nothing
        netRes.Provider = Nothing

        ' Flags are 0, so no option bits are set on the connection.
        Dim Status As Integer = WNetAddConnection2(netRes, pPassword, pUsername, 0)

        If Status <> 0 Then
            ' Win32Exception turns the status code into the system's message for it.
            Throw New Win32Exception(Status)
        End If
    End Sub

    Public Sub DisconnectDrive(pDrive As String, pForce As Boolean)
        ' Convert.ToInt32 turns True into 1 and False into 0; 1 drops the connection even if files
        ' on it are still open.
        Dim Status As Integer = WNetCancelConnection2(pDrive, 0, Convert.ToInt32(pForce))

        If Status <> 0 Then
            Throw New Win32Exception(Status)
        End If
    End Sub

End Class
