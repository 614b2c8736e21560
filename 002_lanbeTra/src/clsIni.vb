Imports System.Runtime.InteropServices

Public Class clsINI

    Public Sub New()
    End Sub

    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (
                              ByVal lpApplicationName As String,
                              ByVal lpKeyName As String,
                              ByVal lpDefault As String,
                              ByVal lpReturnedString As String,
                              ByVal nSize As Integer,
                              ByVal lpFileName As String) As Integer


    Private Declare Ansi Function GetPrivateProfileSection Lib "kernel32" Alias "GetPrivateProfileSectionA" (
                              ByVal lpAppName As String,
                              ByVal lpReturnedString As String,
                              ByVal nSize As Integer,
                              ByVal lpFileName As String) As Integer


    ' The pairs go as bytes, encoded as the other strings go (UTF-8 under Mono): Mono hands a String to native code
    ' only up to its first null character.
    Private Declare Ansi Function WritePrivateProfileSection Lib "kernel32" Alias "WritePrivateProfileSectionA" (
                              ByVal lpAppName As String,
                              ByVal lpString() As Byte,
                              ByVal lpFileName As String) As Integer

    ' LPStr lets Nothing through as NULL under Mono too (its write-back of a VB ByVal String fails on Nothing).
    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (
                              ByVal lpApplicationName As String,
                              <MarshalAs(UnmanagedType.LPStr)> ByVal lpKeyName As String,
                              <MarshalAs(UnmanagedType.LPStr)> ByVal lpString As String,
                              ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' The value is read into a 4000-character buffer, so longer values come back truncated. When
    ''' the key is missing, strDefault is copied instead.
    ''' </summary>
    Public Function IniRead(sIniPath As String, Section As String, Key As String, Optional strDefault As String = "") As String
        Dim rtn As Integer
        Dim sData As String = ""
        ' The native call writes into this pre-sized string, so nSize must never exceed its
        ' length.
        sData = sData.PadLeft(4000, vbNullChar)
        rtn = GetPrivateProfileString(Section, Key, strDefault, sData, 4000, sIniPath)
        If rtn > 0 Then
            ' rtn counts the characters copied without the terminator. Left cuts off the null
            ' padding.
            Return Left(sData, rtn)
        Else
            Return ""
        End If
    End Function

    Public Function IniReadSection(sIniPath As String, Section As String) As String 'Read Section Under INI file
        Dim rtn As Integer
        Dim sData As String = ""
        ' The section comes back as key=value pairs separated by null characters. Callers split on
        ' vbNullChar.
        sData = sData.PadLeft(4096, vbNullChar) 'this much we are going to read
        rtn = GetPrivateProfileSection(Section, sData, 4096, sIniPath) 'for entire section... Secion Key is nothing....
        If rtn > 0 Then
            ' rtn includes the null after the last pair, and rtn - 1 drops it.
            Return Left(sData, rtn - 1)
        Else
            Return ""
        End If
    End Function

    Public Sub IniSave(sIniPath As String, Section As String, Key As String, Value As String)
        ' The API result is ignored, so a failed write is silent.
        WritePrivateProfileString(Section, Key, Value, sIniPath)
    End Sub

    ''' <summary>
    ''' Replaces every key in the section. Value must hold key=value pairs separated by null
    ''' characters.
    ''' </summary>
    Public Sub IniSaveSection(sIniPath As String, Section As String, Value As String)
        WritePrivateProfileSection(Section, If(Type.GetType("Mono.Runtime") IsNot Nothing, System.Text.Encoding.UTF8, System.Text.Encoding.Default).GetBytes(Value & vbNullChar), sIniPath)
    End Sub

    Public Sub IniRemoveKey(sIniPath As String, Section As String, Key As String)
        ' Passing Nothing as the value deletes the key.
        WritePrivateProfileString(Section, Key, Nothing, sIniPath)
    End Sub

    Public Sub IniRemoveSection(sIniPath As String, Section As String)
        ' Passing Nothing as the key deletes the whole section.
        WritePrivateProfileString(Section, Nothing, "", sIniPath)
    End Sub

End Class
