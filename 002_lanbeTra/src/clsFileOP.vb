' File and folder helpers for the application, built on My.Computer.FileSystem and System.IO. Most
' methods check for existence first and then act, and they handle errors in three ways: some show
' the message through the shared cGen instance or MsgBox, some return a Boolean or set a ByRef
' flag, and some swallow the error silently. The delete helpers come in pairs: a Try/Catch version
' stops at the first failure, while a _ResumeErr version uses On Error Resume Next to carry on
' past files it cannot delete. Is32Bit and Is64Bit read the Portable Executable header to tell
' PE32 images from PE32+ images.
Imports System.IO

Public Class clsFileOP
    ''' <summary>
    ''' Shared helper that every error message and MsgBox title in this class goes through.
    ''' </summary>
    Dim cGen As New clsGen
    Sub OpenFolder(sFolder As String)
        ' The path is quoted so that a folder name containing spaces reaches Explorer as a single
        ' argument. On Windows the separator is already a backslash, so the Replace leaves the
        ' path unchanged.
        If FolderIsExists(sFolder) Then
            Process.Start("explorer.exe", """" & Trim(sFolder).Replace("\", Path.DirectorySeparatorChar) & """")
        End If
    End Sub
    Sub OpenFile(sFile As String)
        If FileIsExists(sFile) Then
            Process.Start("explorer.exe", """" & sFile.Replace("\", Path.DirectorySeparatorChar) & """")
        End If
    End Sub
    ''' <summary>
    ''' Starts the file itself rather than Explorer, passing sArguments through; a missing file is
    ''' ignored without any message.
    ''' </summary>
    Sub OpenFile(sFile As String, sArguments As String)
        If FileIsExists(sFile) Then
            Process.Start(sFile, sArguments)
        End If
    End Sub
    Function FolderIsExists(strPath As String) As Boolean
        Dim bExists As Boolean = False
        ' Blank or whitespace-only input returns False before the file system is asked.
        If Trim(strPath) = "" Then Return False

        bExists = My.Computer.FileSystem.DirectoryExists(strPath)
        Return bExists
    End Function
    Private Function GetLastFolderName(sFoldPath As String) As String
        Dim LastFolder As String
        ' Empty entries are removed, so a trailing separator is ignored: "C:\a\b\" gives "b". An
        ' empty path gives Nothing through LastOrDefault.
        LastFolder = (sFoldPath.Split(New String() {Path.DirectorySeparatorChar}, StringSplitOptions.RemoveEmptyEntries)).LastOrDefault
        Return LastFolder
    End Function
    Public Sub RenameFile(strFiletoRename As String, strNewFileName As String)
        Try
            My.Computer.FileSystem.RenameFile(strFiletoRename, strNewFileName)
        Catch ex As Exception
            ' Failures such as a missing source or a name that is already taken are shown to the
            ' user and not rethrown, so callers cannot tell whether the rename succeeded.
            cGen.Msg(ex.Message, False, False, "")
        End Try
    End Sub
    Public Sub RenameDirectory(strDirtoRename As String, strNewDirName As String)
        Try
            My.Computer.FileSystem.RenameDirectory(strDirtoRename, strNewDirName)
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try
    End Sub
    ''' <summary>
    ''' bError is only ever set to True here and is never cleared, so the caller must pass in a
    ''' variable that starts as False. blnSilent suppresses the message but not the flag.
    ''' </summary>
    Public Sub CopyFile(sSourceFile As String, sDestFile As String, Optional blnOverwrite As Boolean = False, Optional blnSilent As Boolean = False, Optional ByRef bError As Boolean = False)
        Try
            My.Computer.FileSystem.CopyFile(sSourceFile, sDestFile, blnOverwrite)
        Catch ex As Exception
            bError = True
            If Not blnSilent Then cGen.Msg(ex.Message, False, False, "")
        End Try
    End Sub
    ''' <summary>
    ''' When blnCheckPathExists is True, a path to a file that does not exist returns "". For
    ''' example, "C:\x\report.txt" gives "report" only if that file exists.
    ''' </summary>
    Function GetFileNameOnly(sPath As String, Optional blnCheckPathExists As Boolean = True) As String
        Dim sFile As String = ""
        If blnCheckPathExists Then
            If FileIsExists(sPath) Then sFile = Path.GetFileNameWithoutExtension(sPath)
        Else
            sFile = Path.GetFileNameWithoutExtension(sPath)
        End If
        Return sFile
    End Function
    Function GetFileNameWithExt(sPath As String, Optional blnCheckPathExists As Boolean = True) As String
        Dim sFile As String = ""
        If blnCheckPathExists Then
            If FileIsExists(sPath) Then sFile = Path.GetFileName(sPath)
        Else
            sFile = Path.GetFileName(sPath)
        End If
        Return sFile
    End Function
    Function GetDirNameOnly(sPath As String, Optional blnCheckPathExists As Boolean = True) As String
        Dim sDir As String = ""
        If blnCheckPathExists Then
            ' The check uses FileIsExists, so with checking on, a path that names a folder rather
            ' than a file returns "".
            If FileIsExists(sPath) Then sDir = Path.GetDirectoryName(sPath)
        Else
            sDir = Path.GetDirectoryName(sPath)
        End If
        Return sDir
    End Function
    Function GetFileExtensionOnly(sPath As String, Optional blnCheckPathExists As Boolean = True) As String
        Dim sDir As String = ""
        If blnCheckPathExists Then
            If FileIsExists(sPath) Then sDir = Path.GetExtension(sPath)
        Else
            sDir = Path.GetExtension(sPath)
        End If
        Return sDir
    End Function
    ''' <summary>
    ''' Path.GetFullPath resolves a relative path against the process's current directory, so the
    ''' result depends on where the process is running.
    ''' </summary>
    Function GetFileFullPath(sPath As String, Optional blnCheckPathExists As Boolean = True) As String
        Dim sDir As String = ""
        If blnCheckPathExists Then
            If FileIsExists(sPath) Then sDir = Path.GetFullPath(sPath)
        Else
            sDir = Path.GetFullPath(sPath)
        End If
        Return sDir
    End Function

    Function CreateDirectory(sDirName As String, Optional blnSetPermission As Boolean = False) As Boolean
        Try
            ' Creation is skipped when the folder is already there. The permission step runs only
            ' once the folder is confirmed to exist.
            If Not FolderIsExists(sDirName) Then My.Computer.FileSystem.CreateDirectory(sDirName)

            If blnSetPermission = True Then
                If FolderIsExists(sDirName) Then SetPermissionforDir(sDirName)
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try
        ' The result is re-checked on disk, so it is True whenever the folder ends up existing,
        ' even if setting the permission threw an error.
        Return FolderIsExists(sDirName)
    End Function
    ''' <summary>
    ''' Adds an Allow rule granting FullControl to sUser, with the ContainerInherit and
    ''' ObjectInherit flags so the rule applies to subfolders and files. Any failure, such as an
    ''' unknown account name, is swallowed without any message.
    ''' </summary>
    Sub SetPermissionforDir(sDirName As String, Optional ByVal sUser As String = "Everyone")
        Dim dInfo As System.IO.DirectoryInfo
        Dim dSecurity As System.Security.AccessControl.DirectorySecurity
        Try
            dSecurity = IO.Directory.GetAccessControl(sDirName)
            dSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sUser, System.Security.AccessControl.FileSystemRights.FullControl, Security.AccessControl.InheritanceFlags.ContainerInherit Or Security.AccessControl.InheritanceFlags.ObjectInherit, Security.AccessControl.PropagationFlags.None, Security.AccessControl.AccessControlType.Allow))
            dInfo = New IO.DirectoryInfo(sDirName)
            dInfo.SetAccessControl(dSecurity)
        Catch ex As Exception

        End Try
    End Sub
    Function FileIsExists(strPath As String) As Boolean
        If Trim(strPath) = "" Then Return False
        Return My.Computer.FileSystem.FileExists(strPath)
    End Function
    ''' <summary>
    ''' With On Error Resume Next, a failing File.Delete leaves Err.Number nonzero and the function
    ''' returns False. A file that is already missing counts as success and returns True.
    ''' </summary>
    Function FileDelete(strPath As String) As Boolean
        On Error Resume Next
        If My.Computer.FileSystem.FileExists(strPath) Then
            File.Delete(strPath)
        End If

        Return IIf(Err.Number = 0, True, False)
    End Function
    Function FileMove(strSrcFile As String, strDestFile As String, Optional blnOverWrite As Boolean = False) As Boolean
        ' FileMove is True after the Try block even when the source did not exist, because the
        ' move is then simply skipped. Only an exception leaves it False.
        FileMove = False

        Try
            If My.Computer.FileSystem.FileExists(strSrcFile) Then My.Computer.FileSystem.MoveFile(strSrcFile, strDestFile, blnOverWrite)
            FileMove = True
        Catch ex As Exception

        End Try
    End Function
    Function FolderMove(strSrcFolder As String, strDestFolder As String, Optional blnOverWrite As Boolean = False) As Boolean
        FolderMove = False

        Try
            ' FolderMove follows the same rule: a missing source folder still returns True.
            If My.Computer.FileSystem.DirectoryExists(strSrcFolder) Then My.Computer.FileSystem.MoveDirectory(strSrcFolder, strDestFolder, blnOverWrite)
            FolderMove = True
        Catch ex As Exception

        End Try
    End Function
    Sub DeleteFilesDirsandSubDirs(sFolder As String, Optional bErrMsg As Boolean = False)

        Try
            ' The directory pattern is left at its default, which DeleteDirectory turns into "*",
            ' so every subfolder is removed.
            DeleteDirectory(sFolder, , bErrMsg)
        Catch ex As Exception
            If bErrMsg = True Then MsgBox(ex.Message, vbOKOnly, cGen.AppName)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the files directly inside the folder, then each subfolder matching sDirPattern (the
    ''' pattern is applied again at every level), then the folder itself. Directory.Delete is
    ''' non-recursive, so if a subfolder that did not match, or an undeletable item, remains, it
    ''' throws and the Catch handles it.
    ''' </summary>
    Sub DeleteDirectory(ByVal path As String, Optional ByVal sDirPattern As String = "", Optional bErrMsg As Boolean = False)

        Try
            If Trim(sDirPattern) = "" Then sDirPattern = "*"
            If Directory.Exists(path) Then
                For Each i In Directory.GetFiles(path)
                    File.Delete(i)
                Next
                For Each i In Directory.GetDirectories(path, sDirPattern)
                    ' Subfolders are cleared by the resume-on-error version, so a locked file deep
                    ' in the tree does not stop its siblings from being deleted.
                    DeleteDirectory_ResumeErr(i, sDirPattern)
                Next
                Directory.Delete(path)
            End If
        Catch ex As Exception
            If bErrMsg = True Then MsgBox(ex.Message, vbOKOnly, cGen.AppName)
        End Try

    End Sub
    Sub DeleteDirectory_ResumeErr(ByVal path As String, Optional ByVal sDirPattern As String = "")

        ' Each failing statement is skipped. A file that cannot be deleted stays, which makes the
        ' final Directory.Delete fail silently and leaves that folder in place.
        On Error Resume Next
        If Trim(sDirPattern) = "" Then sDirPattern = "*"
        If Directory.Exists(path) Then
            For Each i In Directory.GetFiles(path)
                File.Delete(i)
            Next
            For Each i In Directory.GetDirectories(path, sDirPattern)
                DeleteDirectory_ResumeErr(i, sDirPattern)
            Next
            Directory.Delete(path)
        End If


    End Sub

    ''' <summary>
    ''' Deletes only the top-level files; subfolders and their contents are untouched. The first
    ''' failure stops the loop.
    ''' </summary>
    Sub DeleteFiles(path As String, Optional bErrMsg As Boolean = False)
        Try

            If Directory.Exists(path) Then
                For Each sFile In Directory.GetFiles(path)
                    File.Delete(sFile)
                Next
            End If
        Catch ex As Exception
            If bErrMsg = True Then MsgBox(ex.Message, vbOKOnly, cGen.AppName)
        End Try
    End Sub
    ''' <summary>
    ''' This overload shows errors by default (bErrMsg True), unlike the one above. A blank pattern
    ''' falls back to that overload without passing bErrMsg on, so errors there stay silent.
    ''' </summary>
    Sub DeleteFiles(path As String, sPattern As String, Optional bErrMsg As Boolean = True)
        Try
            If sPattern.Trim = "" Then DeleteFiles(path) : Exit Sub
            If Directory.Exists(path) Then
                For Each sFile In Directory.GetFiles(path, sPattern)
                    File.Delete(sFile)
                Next
            End If
        Catch ex As Exception
            If bErrMsg = True Then MsgBox(ex.Message, vbOKOnly, cGen.AppName)
        End Try
    End Sub
    Sub DeleteFiles_ResumeErr(path As String, Optional sPattern As String = "")

        ' Unlike DeleteFiles, a file that cannot be deleted is skipped and the rest are still
        ' tried.
        On Error Resume Next
        If Trim(sPattern) = "" Then sPattern = "*"
        If Directory.Exists(path) Then
            For Each sFile In Directory.GetFiles(path, sPattern)
                File.Delete(sFile)
            Next
        End If


    End Sub
    Public Sub Write_Text_File(strFile As String, strLine As String, Optional blnAppend As Boolean = True)
        Try
            ' A newline is added after strLine, so each call writes one line. Appending is the
            ' default, and WriteAllText creates the file if it is missing.
            My.Computer.FileSystem.WriteAllText(strFile, strLine & ControlChars.NewLine, blnAppend)
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try
    End Sub
    Public Function Read_Text_File(strFile As String) As String

        Read_Text_File = ""
        Try
            ' On any read error the message is shown and "" is returned, so an empty file and a
            ' failed read look the same to the caller.
            Read_Text_File = My.Computer.FileSystem.ReadAllText(strFile)
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

    End Function
    Function GetTempFile() As String
        GetTempFile = ""

        ' This call creates a zero-byte file on disk and returns its full path.
        GetTempFile = My.Computer.FileSystem.GetTempFileName()

    End Function
    Function GetRandomTempFile() As String
        GetRandomTempFile = ""

        ' Returns only a random file name with no folder, and nothing is created on disk.
        GetRandomTempFile = System.IO.Path.GetRandomFileName()

    End Function
    Function GetTempDir() As String
        GetTempDir = ""

        GetTempDir = My.Computer.FileSystem.SpecialDirectories.Temp

    End Function
    ''' <summary>
    ''' A missing file returns False. Otherwise the file is opened exclusively with FileShare.None,
    ''' and any failure to do so, whether from another open handle or from denied access, is
    ''' reported as True.
    ''' </summary>
    Function FileInUse(strFileName As String) As Boolean

        Dim stream As System.IO.FileStream = Nothing
        FileInUse = False
        Try
            If Not FileIsExists(strFileName) Then Exit Try
            stream = IO.File.Open(strFileName, IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite, IO.FileShare.None)
            stream.Close()
        Catch ex As Exception
            FileInUse = True
        End Try

        stream = Nothing

    End Function
    Public Function Is32Bit(pFileName As String) As Boolean
        Dim exeMachineType As UInt16
        Try
            Using stream As New System.IO.FileStream(pFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Using binaryReader As New System.IO.BinaryReader(stream)
                    ' &H5A4D is "MZ" read as a little-endian 16-bit value. Offset 60 holds the
                    ' 32-bit position of the PE signature, and &H4550 is "PE\0\0".
                    If binaryReader.ReadUInt16() = &H5A4D Then
                        '   Seek first MZ header
                        stream.Seek(60, System.IO.SeekOrigin.Begin)
                        stream.Seek(binaryReader.ReadUInt32(), System.IO.SeekOrigin.Begin)

                        If binaryReader.ReadUInt32() = &H4550 Then
                            ' We now have checked the PE header
                            stream.Seek(20, System.IO.SeekOrigin.Current)
                            ' Skip IMAGE_FILE_HEADER to get to IMAGE_OPTIONAL_HEADER
                            exeMachineType = binaryReader.ReadUInt16()
                            ' Read IMAGE_OPTIONAL_HEADER.Magic
                        End If
                    End If
                End Using
            End Using

        Catch
            '   Ignore any file errors
        End Try

        'Check the PE Optional Header magic and make sure the file is .exe type
        If exeMachineType <> &H10B AndAlso exeMachineType <> &H20B Then Throw New ArgumentException("File path must point to a valid Portable Executable file")
        ' 267 is &H10B, the optional-header magic for PE32 images. A PE32+ image (&H20B) returns
        ' False.
        Return exeMachineType = 267
    End Function

    Public Function Is64Bit(pFileName As String) As Boolean
        Dim exeMachineType As UInt16
        Try
            Using stream As New System.IO.FileStream(pFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Using binaryReader As New System.IO.BinaryReader(stream)
                    If binaryReader.ReadUInt16() = &H5A4D Then
                        '   Seek first MZ header
                        stream.Seek(60, System.IO.SeekOrigin.Begin)
                        stream.Seek(binaryReader.ReadUInt32(), System.IO.SeekOrigin.Begin)
                        If binaryReader.ReadUInt32() = &H4550 Then
                            ' We now have checked the PE header
                            stream.Seek(20, System.IO.SeekOrigin.Current)
                            ' Skip IMAGE_FILE_HEADER to get to IMAGE_OPTIONAL_HEADER
                            exeMachineType = binaryReader.ReadUInt16()
                            ' Read IMAGE_OPTIONAL_HEADER.Magic
                        End If
                    End If
                End Using
            End Using
        Catch
            '   Ignore any file errors
        End Try

        'Check the PE Optional Header magic and make sure the file is .exe type
        If exeMachineType <> &H10B AndAlso exeMachineType <> &H20B Then Throw New ArgumentException("File path must point to a valid Portable Executable file")
        ' 523 is &H20B, the PE32+ magic. A PE32 image passes the check above but returns False
        ' here.
        Return exeMachineType = 523
    End Function
End Class
