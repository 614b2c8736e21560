' Stand-in for AutoUpdater.NET: the update server can't be had here, so a check always finds no
' update; it reaches no network address and downloads nothing.

Namespace AutoUpdaterDotNET
    Public Enum RemindLaterFormat
        Days = 2
    End Enum

    ''' <summary>
    ''' The settings are kept as given; Start reports that no update is available, with a message
    ''' when ReportErrors is set, as the library does after a check that finds nothing.
    ''' </summary>
    Public NotInheritable Class AutoUpdater
        Public Shared AppTitle As String
        Public Shared DownloadPath As String
        Public Shared HttpUserAgent As String
        Public Shared LetUserSelectRemindLater As Boolean
        Public Shared RemindLaterAt As Integer
        Public Shared RemindLaterTimeSpan As RemindLaterFormat
        Public Shared ReportErrors As Boolean
        Public Shared ShowRemindLaterButton As Boolean
        Public Shared ShowSkipButton As Boolean

        Public Shared Sub Start(ByVal appCast As String, Optional ByVal myAssembly As System.Reflection.Assembly = Nothing)
            If ReportErrors Then
                MessageBox.Show("There is no update available. Please try again later.",
                                If(String.IsNullOrEmpty(AppTitle), "Update Unavailable", AppTitle & " - Update Unavailable"),
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Sub
    End Class
End Namespace
