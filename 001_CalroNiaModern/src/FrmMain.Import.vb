' Five Import menu items differ only in the task name, the Adangal flag, the file filter and the
' dialog title they hand to ImportFile. ImportFile asks for one existing file and stops quietly
' when none is picked. Otherwise it sets three values on frmWait (sTask, chkExp and Tag) and then
' shows it modally, so all three are in place before frmWait opens.
Option Compare Text

Partial Public Class FrmMain
    Inherits DevComponents.DotNetBar.Office2007Form

    ' The Import menu: each item asks for the file and runs its task in frmWait, as the A-Reg
    ' button of the 10 Part 2 screen does. chkExp chooses the full Adangal import (ImportAReg(False))
    ' over the A-Register alone.

    Private Sub mnuImportARegLand_Click(sender As Object, e As EventArgs) Handles mnuImportARegLand.Click
        ' The filter lists only files named after the village's English name, e.g. a VillNameE of
        ' X gives the pattern *X-ARegR*.*vao.
        ImportFile("importadangal", False, String.Format("CalroNia Modern A-Register File(s)|*{0}-ARegR*.*vao", VillNameE), "Select DVAO File to Import A-Register - Rural")
    End Sub

    Private Sub mnuAdangalImport_Click(sender As Object, e As EventArgs) Handles mnuAdangalImport.Click
        ' This uses the same task and filter as the Rural item; only the True flag differs, and
        ' ImportFile copies it into frmWait.chkExp.
        ImportFile("importadangal", True, String.Format("CalroNia Modern A-Register File(s)|*{0}-ARegR*.*vao", VillNameE), "Select DVAO File to Import A-Register for Adangal")
    End Sub

    Private Sub mnuImportARegNatham_Click(sender As Object, e As EventArgs) Handles mnuImportARegNatham.Click
        ' The Natham and both Chitta imports accept any .vao file and pass False, so chkExp is
        ' cleared for them.
        ImportFile("importadangalnatham", False, "CalroNia File(s)|*.*vao", "Select AReg File to Import - Natham")
    End Sub

    Private Sub mnuImportLandChitta_Click(sender As Object, e As EventArgs) Handles mnuImportLandChitta.Click
        ImportFile("importchitta", False, "CalroNia File(s)|*.*vao", "Select Chitta File to Import - Rural")
    End Sub

    Private Sub mnuImportNathamChitta_Click(sender As Object, e As EventArgs) Handles mnuImportNathamChitta.Click
        ImportFile("importchittanatham", False, "CalroNia File(s)|*.*vao", "Select Chitta File to Import - Natham")
    End Sub

    Private Sub ImportFile(ByVal sTask As String, ByVal blnAdangal As Boolean, ByVal sFilter As String, ByVal sTitle As String)
        Dim sPath As String = ""
        ' The folder is only a starting point; when it does not exist the dialog opens in its own
        ' default folder.
        Dim sFolder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\CalroNia-Modern-Docs"

        Using dlgOpen As New OpenFileDialog()
            With dlgOpen
                .CheckFileExists = True
                .CheckPathExists = True
                If My.Computer.FileSystem.DirectoryExists(sFolder) Then
                    .InitialDirectory = sFolder
                End If
                .Filter = sFilter
                .Title = sTitle
                .FileName = ""
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then sPath = Trim(.FileName)
            End With
        End Using
        ' A cancelled dialog leaves sPath empty, so frmWait is not opened.
        If sPath = "" Then Exit Sub

        ' frmWait runs the import chosen by sTask on the file passed in Tag.
        With frmWait
            .sTask = sTask
            ' The flag is set on every call, so a False from one import does not inherit a True
            ' left by an earlier Adangal import.
            .chkExp.Checked = blnAdangal
            .Tag = sPath
            .ShowDialog()
        End With
    End Sub

End Class
