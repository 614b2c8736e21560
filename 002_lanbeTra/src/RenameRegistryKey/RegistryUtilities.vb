Imports Microsoft.Win32

Namespace RenameRegistryKey
Public Class RegistryUtilities

    ''' <summary>
    ''' This will rename a sub key.
    ''' A new empty subkey will be created then each keyvalue will be copied 
    ''' to the new subkey before the old one is deleted.
    ''' </summary>
    ''' <param name="parentKey">Opened Regkey, must be writeable (RegistryKeyPermissionCheck.ReadWriteSubTree)</param>
    ''' <param name="subKeyName">Old Key name</param>
    ''' <param name="newSubKeyName">New Key name</param>
    ''' <returns>True on success</returns>
    Public Function RenameSubKey(parentKey As RegistryKey, subKeyName As String, newSubKeyName As String) As Boolean
        ' The copy completes before the old tree is deleted, so an exception during copying leaves
        ' the source intact. This returns True or throws; it never returns False.
        CopyKey(parentKey, subKeyName, newSubKeyName)
        parentKey.DeleteSubKeyTree(subKeyName)
        Return True
    End Function

    ''' <summary>
    ''' Copies a key with all its values and sub keys to a new key under the same parent.
    ''' </summary>
    ''' <param name="parentKey">parent of key to copy (must be writeable)</param>
    ''' <param name="keyNameToCopy">key to copy</param>
    ''' <param name="newKeyName">new key name</param>
    ''' <returns>True on success</returns>
    Public Function CopyKey(parentKey As RegistryKey, keyNameToCopy As String, newKeyName As String) As Boolean

        'Open the sourceKey we are copying from
        Using sourceKey As RegistryKey = parentKey.OpenSubKey(keyNameToCopy)
            ' If keyNameToCopy does not exist, sourceKey is Nothing and this call fails before the
            ' destination key is created.
            If sourceKey Is Nothing Then Throw New ArgumentException("Key does not exist: " & keyNameToCopy, "keyNameToCopy")

            'Create new key
            Using destinationKey As RegistryKey = parentKey.CreateSubKey(newKeyName)
                RecurseCopyKey(sourceKey, destinationKey)
            End Using
        End Using
        Return True
    End Function

    Private Sub RecurseCopyKey(sourceKey As RegistryKey, destinationKey As RegistryKey)
        'copy values
        For Each valueName As String In sourceKey.GetValueNames
            Dim objValue As Object = sourceKey.GetValue(valueName, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames)
            ' The original value kind is carried over, so DWord, Binary and MultiString values
            ' keep their registry type.
            Dim valKind As RegistryValueKind = sourceKey.GetValueKind(valueName)
            destinationKey.SetValue(valueName, objValue, valKind)
        Next

        'copy sub keys
        For Each sourceSubKeyName As String In sourceKey.GetSubKeyNames
            Using sourceSubKey As RegistryKey = sourceKey.OpenSubKey(sourceSubKeyName)
                Using destSubKey As RegistryKey = destinationKey.CreateSubKey(sourceSubKeyName)
                    RecurseCopyKey(sourceSubKey, destSubKey)
                End Using
            End Using
        Next
    End Sub

End Class
End Namespace
