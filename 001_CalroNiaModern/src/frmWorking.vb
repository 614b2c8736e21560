Option Compare Text
Imports FireSharp.Config
Imports FireSharp.Response
Imports FireSharp.Interfaces
Imports System.ComponentModel
Imports AutoUpdaterDotNET


Public Class frmWorking
    Dim blnInternet As Boolean = False


    Dim client As IFirebaseClient
    Dim fireConfig As New FireSharp.Config.FirebaseConfig() With _
        {.AuthSecret = "YOUR_FIREBASE_AUTH_SECRET",
         .BasePath = "https://license-db.example/"}
    Public Sub New()


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        blnInternet = IsInternetOn()
        CheckFireDB()
    End Sub
    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        PG.StartWaiting()
        BackgroundWorker1.RunWorkerAsync()
    End Sub
    Private Sub CheckFireDB()
        Try
            client = New FireSharp.FirebaseClient(fireConfig)
            If client IsNot Nothing Then
                modGen.StatusMsg("Checking License Server ...")
            End If
        Catch
        End Try
        modGen.StatusMsg("")
    End Sub
    Private Sub backgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim cFile As New lanbeTra.clsFileOP
        Dim downloadPath As String = modGen.cIni.IniRead(modGen.sINI, "Updates", "DownloadPath",
                                                         (cGen.AddSlash(cFile.GetTempDir, "\")) & "Updates")
        Dim updateLink As String = modGen.ReadSetting("downloads_link", "")
        Dim sTmp As String = ""
        Try
            If BackgroundWorker1.CancellationPending Then
                e.Cancel = True
                Return
            End If
            If blnInternet Then
                'Pang check muna dito if may updated value sa fireDB before check updates from a link
                If client IsNot Nothing Then
                    Dim fResp As FirebaseResponse = client.Get("DownloadServer")
                    If fResp.Body <> "null" Then
                        Dim DownloadServer As New ServerInfo
                        DownloadServer = fResp.ResultAs(Of ServerInfo)
                        sTmp = DownloadServer.filePath.Trim
                        If sTmp <> "" Then
                            updateLink = sTmp
                            modGen.sUpdateLink = sTmp
                        End If
                        sTmp = ""
                        'Loading din ng DB Server
                        sTmp = DownloadServer.serverPath.Trim
                        If sTmp <> "" Then
                            modGen.sServerLink = sTmp
                        End If
                    End If
                End If
                ' Overriding the value of AppTitle
                AutoUpdater.AppTitle = modGen.cGen.AppName
                'Set if Remind Later Button should be visible
                AutoUpdater.LetUserSelectRemindLater = False
                'Define when remind later should be visible.
                'If RemindLaterTimeSpan is 0 then LetUserSelectRemindLater should be true
                AutoUpdater.RemindLaterTimeSpan = RemindLaterFormat.Days
                'Define remind later time span
                AutoUpdater.RemindLaterAt = 2
                'Set if Skip Button should be visible in AutoUpdate Form.
                'If ShowSkipButton and LetUserSelectRemindLater both are true then AutoUpdate will show Remind Later Button instead of Skip Button.
                AutoUpdater.ShowRemindLaterButton = False
                AutoUpdater.ShowSkipButton = False
                'Set custom User-Agent string for all AutoUpdater requests.
                AutoUpdater.HttpUserAgent = "AutoUpdater"

                'You can get the error through the event arg in CheckForUpdateEventHandler when the UpdateInfo.Error property is not null
                'Normally when ReportErrors is false, AutoUpdater will ignore the errors as the method will only show a message box when the update is available and ignore when no update is available
                AutoUpdater.ReportErrors = True
                If downloadPath.Trim = "" Then downloadPath = (cGen.AddSlash(cFile.GetTempDir, "\")) & "Templ"
                If cFile.FolderIsExists(downloadPath) = False Then
                    cFile.CreateDirectory(downloadPath, False)
                End If

                AutoUpdater.DownloadPath = downloadPath
                If BackgroundWorker1.CancellationPending Then
                    e.Cancel = True
                    Return
                End If
                AutoUpdater.Start(updateLink, Nothing)
            Else
                MsgErr("Please check Internet Connection !!!", "")
            End If
        Catch ex As Exception
            MsgErr(ex.Message, "")
        End Try
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        If BackgroundWorker1.IsBusy Then
            If BackgroundWorker1.WorkerSupportsCancellation Then
                BackgroundWorker1.CancelAsync()
            End If
        End If
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Close()
    End Sub

    Private Sub frmWorking_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
End Class
