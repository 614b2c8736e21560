' Builds and reads zip archives with two libraries. ZipIT_New and UnZipIT_New use DotNetZip for
' whole folder trees, with a password and optional AES. ZipIT_File, ZipIT and UnzipIT use
' SharpZipLib streams entry by entry. Each SharpZipLib writer creates the archive, adds entries,
' calls Finish and closes the stream in Finally. The DotNetZip methods report a missing source in
' a message box and return without throwing.
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.IO
Imports System.Windows.Forms

Public Class clsZip

    Public Sub New()
    End Sub


    ''' <summary>
    ''' All subfolders are searched, and the pattern is matched against file names in each.
    ''' </summary>
    Public Sub ZipIT_New(sZipFileName As String, sFolderAdd2Zip As String, Optional sFilePattern As String = "*.*", Optional sFolderName As String = "", Optional sZipPassword As String = "", Optional blnEncryption As Boolean = False)
        'Store Files in Zip-Archive: DotNetZip
        If Not IO.Directory.Exists(sFolderAdd2Zip) Then
            MessageBox.Show("Specified Folder not Found !", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        End If
        Using zipArchive As Ionic.Zip.ZipFile = New Ionic.Zip.ZipFile
            ' Password and Encryption are set before any file is added, because DotNetZip applies
            ' them to entries added afterwards.
            zipArchive.Password = sZipPassword
            If blnEncryption Then zipArchive.Encryption = Ionic.Zip.EncryptionAlgorithm.WinZipAes256
            ' Each file lands under sFolderName in its own subfolder below sFolderAdd2Zip, so
            ' same-named files from different subfolders keep their own entries.
            For Each sFile As String In Directory.GetFiles(sFolderAdd2Zip, sFilePattern, SearchOption.AllDirectories)
                ' With folder "C:\Data\", file "C:\Data\sub\a.txt" and sFolderName "backup", the
                ' trimmed root has length 7, the directory "C:\Data\sub" leaves "sub", and the
                ' entry goes under "backup\sub"; a top-level file goes under "backup" alone.
                zipArchive.AddFile(sFile, Path.Combine(sFolderName, Path.GetDirectoryName(sFile).Substring(sFolderAdd2Zip.TrimEnd("\"c, "/"c).Length).TrimStart("\"c, "/"c)))
            Next
            ' Nothing is written to disk until Save, so a failure earlier leaves no archive
            ' behind.
            zipArchive.Save(sZipFileName)
        End Using
    End Sub

    Public Sub UnZipIT_New(sZipFileName As String, sFolderAdd2UnZip As String, Optional sZipPassword As String = "", Optional sSpecificFile As String = "")
        'Extract Files from Zip:  DotNetZip
        If Not File.Exists(sZipFileName) Then MessageBox.Show("Specified File not Found !", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        ' The target folder is created if it is missing, so extraction never fails for want of it.
        If Not Directory.Exists(sFolderAdd2UnZip) Then Directory.CreateDirectory(sFolderAdd2UnZip)
        Using zipArchive As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(sZipFileName)
            zipArchive.Password = sZipPassword
            ' A named file is extracted through a selection expression and overwrites an existing
            ' copy; a full extraction leaves existing files untouched.
            If Trim(sSpecificFile) <> "" Then zipArchive.ExtractSelectedEntries(sSpecificFile, "", sFolderAdd2UnZip, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently) Else zipArchive.ExtractAll(sFolderAdd2UnZip, Ionic.Zip.ExtractExistingFileAction.DoNotOverwrite)
        End Using
    End Sub

    Public Sub ZipIT_File(sSourceDir As String, sSourceFile As String, sZipFileName As String, Optional sZipPassword As String = "")
        'Store Single File in Zip-Archive, ICSharp
        Dim astrFiles As String() = Directory.GetFiles(sSourceDir)
        Dim strmZipOutputStream As ZipOutputStream

        'Create Zip File
        strmZipOutputStream = New ZipOutputStream(File.Create(sZipFileName))

        Try
            'Compress
            strmZipOutputStream.SetLevel(9) : strmZipOutputStream.Password = sZipPassword

            'Specify Relative Path For The OS Or UnZip Will Throw
            Dim strFile As String = Path.Combine(sSourceDir, sSourceFile)
            'Buffer And Stream Used For Reading File 

            Dim abyBuffer(4096) As Byte
            Dim strmFile As System.IO.FileStream = File.OpenRead(strFile)

            Try
                'Stream File In
                Dim objZipEntry As ZipEntry = New ZipEntry(strFile)
                objZipEntry.DateTime = DateTime.Now
                ' Size is set before PutNextEntry, so the entry header carries the length.
                objZipEntry.Size = strmFile.Length
                strmZipOutputStream.PutNextEntry(objZipEntry)
                'Loop Reading File And Writing To Zip Until File Complete
                StreamUtils.Copy(strmFile, strmZipOutputStream, abyBuffer)
            Finally
                'Tidy Up
                strmFile.Close()
            End Try
            ' Finish writes the archive's closing records; Close in Finally then releases the file
            ' even if an entry failed.
            strmZipOutputStream.Finish()
        Finally
            'Finished
            strmZipOutputStream.Close()
        End Try
    End Sub

    ''' <summary>
    ''' An empty pattern becomes "*", and only files directly in sSourceDir are taken, not its
    ''' subfolders.
    ''' </summary>
    Public Sub ZipIT(sSourceDir As String, sZipFileName As String, Optional srchPattern As String = "", Optional sZipPassword As String = "")
        'Zip Folder With Files Based on Search Pattern, 
        Dim astrFiles As String() = Directory.GetFiles(sSourceDir, If(srchPattern = "", "*", srchPattern))
        Dim strmZipOutputStream As ZipOutputStream

        'Create Zip File
        strmZipOutputStream = New ZipOutputStream(File.Create(sZipFileName))

        Try
            'Compress
            strmZipOutputStream.SetLevel(9) : strmZipOutputStream.Password = sZipPassword

            'Specify Relative Path For The OS Or UnZip Will Throw
            Dim strFile As String = ""
            'Buffer And Stream Used For Reading File 

            Dim abyBuffer(4096) As Byte
            Dim strmFile As System.IO.FileStream
            ' Each file gets its own entry, named by its full path; the one buffer is reused for
            ' all of them.
            For Each strFile In astrFiles
                strmFile = File.OpenRead(strFile)
                Try
                    'Stream File In
                    Dim objZipEntry As ZipEntry = New ZipEntry(strFile)
                    objZipEntry.DateTime = DateTime.Now
                    objZipEntry.Size = strmFile.Length
                    strmZipOutputStream.PutNextEntry(objZipEntry)
                    'Loop Reading File And Writing To Zip Until File Complete
                    StreamUtils.Copy(strmFile, strmZipOutputStream, abyBuffer)
                Finally
                    'Tidy Up
                    strmFile.Close()
                End Try
            Next
            ' Finish runs only after every file is written; if one fails, Close still runs but no
            ' closing records are written.
            strmZipOutputStream.Finish()
        Finally
            'Finished
            strmZipOutputStream.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes every file entry straight into sDirName by its file name alone, so entries with the
    ''' same name in different folders overwrite each other.
    ''' </summary>
    Public Shared Sub UnzipIT(sFileName As String, sDirName As String)
        'UnZip Compressed "Zip" File
        Dim strmZipInputStream As ZipInputStream
        Dim strFile As String
        Dim strDirectory As String
        Dim intSize As Integer
        Dim abyBuffer(2048) As Byte
        Dim strmWriter As FileStream = Nothing

        strmZipInputStream = New ZipInputStream(File.OpenRead(sFileName))
        Try

            Dim objZipEntry As ZipEntry = strmZipInputStream.GetNextEntry

            While IsNothing(objZipEntry) = False
                strDirectory = Path.GetDirectoryName(objZipEntry.Name)
                strFile = Path.GetFileName(objZipEntry.Name)
                'CREATE DIRECTORY
                Directory.CreateDirectory(sDirName)
                ' Folder entries have an empty file name and are skipped.
                If strFile <> String.Empty Then
                    ' The path is joined without a separator, so sDirName must end in one:
                    ' "C:\Out\" with "a.txt" gives "C:\Out\a.txt".
                    strmWriter = File.Create(sDirName & strFile)

                    intSize = 2048

                    Do
                        ' Read returns 0 at the end of the current entry, not of the archive,
                        ' which ends the copy for this file.
                        intSize = strmZipInputStream.Read(abyBuffer, 0, abyBuffer.Length)
                        If intSize > 0 Then
                            strmWriter.Write(abyBuffer, 0, intSize)
                        Else
                            Exit Do
                        End If
                    Loop

                    strmWriter.Close()
                End If
                ' GetNextEntry returns Nothing after the last entry, which ends the loop.
                objZipEntry = strmZipInputStream.GetNextEntry
            End While

        Finally
            ' Closes a writer left open if an entry failed partway; closing one that is already
            ' closed does nothing.
            If strmWriter IsNot Nothing Then strmWriter.Close()
            strmZipInputStream.Close()
        End Try
    End Sub

End Class
