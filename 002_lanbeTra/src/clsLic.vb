' Makes and checks licence codes tied to one machine. GetMachineID joins the application name,
' uppercased with its spaces removed, to the disk serial from clsHardware. GetActivationCode runs
' that ID plus the optional secret key through Crypto. IsValidLicenseKey encrypts the activation
' code again and compares the result with the key it is given. Algorithm, encoding and key are all
' set on Crypto itself, not on an instance, so each method sets them before use. Errors are shown
' in a message box, and the method then returns "" or False.
Imports System.Security.Cryptography
Imports ObleRa.Security.Encryption
Imports System.Text

Public Class clsLic
    ''' <summary>
    ''' Used as Crypto.Key whenever the chosen algorithm is not a hash.
    ''' </summary>
    Public encKey As String = "YOUR_ENCRYPTION_KEY"
    Dim cGen As New clsGen
    ''' <summary>
    ''' Nothing until AddSecretKey is set; VB's &amp; then treats it as empty, and the activation
    ''' code rests on the machine ID alone.
    ''' </summary>
    Dim sSecretKey As String

    Public Property AddSecretKey As String
        Set(value As String)
            sSecretKey = value
        End Set
        Get
            Return sSecretKey
        End Get
    End Property

    Public Function GetMachineID() As String
        Dim strMachineID As String = ""
        Dim cHardware As New clsHardware
        ' For an AppName of "My App" and a disk serial "ABC123", the ID is "MYAPPABC123".
        strMachineID = UCase(Trim(cGen.AppName.Replace(" ", ""))) & cHardware.GetHardDiskSerial
        Return strMachineID
    End Function

    ''' <summary>
    ''' The result depends on the machine ID, the secret key, encKey and the Crypto settings below,
    ''' so any change there changes every code already issued.
    ''' </summary>
    Public Function GetActivationCode() As String
        'Get Activation Code, if You Supply a Secret Key "Testing Key, Added with Machine ID 
        Try
            Dim strText2Encr As String = GetMachineID() & sSecretKey, sEncrString As String = ""
            ' Which branch runs depends on what Crypto.IsHashAlgorithm reports for this setting.
            Crypto.EncryptionAlgorithm = Crypto.Algorithm.None          'use SHA1 or MD5 for Hash..
            Crypto.Encoding = Crypto.EncodingType.Hex
            If Crypto.IsHashAlgorithm Then
                If Crypto.GenerateHash(strText2Encr) Then sEncrString = Crypto.Content
            Else
                Crypto.Key = encKey
                If Crypto.EncryptString(strText2Encr) Then sEncrString = Crypto.Content
            End If
            ' Content is read before Clear, which runs only after the result is saved.
            Crypto.Clear() : Return sEncrString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, cGen.AppName) : Return ""
        End Try
    End Function

    ''' <summary>
    ''' The destination is deleted first, so the existence check at the end reflects this run only.
    ''' </summary>
    Public Function Encrypt_Decrypt_File(sFileSource As String, sFileDest As String, blnEncrypt As Boolean) As Boolean
        Dim cFileOP As New clsFileOP
        Try
            If cFileOP.FileIsExists(sFileDest) Then cFileOP.FileDelete(sFileDest)
            Crypto.EncryptionAlgorithm = Crypto.Algorithm.TripleDES     'use SHA1 or MD5 for Hash..
            Crypto.Encoding = Crypto.EncodingType.Hex 'base64
            Crypto.Key = encKey
            If blnEncrypt Then Crypto.EncryptFile(sFileSource, sFileDest) Else Crypto.DecryptFile(sFileSource, sFileDest)
            Crypto.Clear() : Return cFileOP.FileIsExists(sFileDest)
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Critical, cGen.AppName) : Return False : End Try
    End Function

    Public Function IsValidLicenseKey(strLicKey As String) As Boolean
        Try
            ' The activation code is computed first, and its call leaves Crypto cleared before the
            ' TripleDES settings are applied here.
            Dim sEncrString As String = String.Empty, sActivationCode As String = GetActivationCode
            Crypto.EncryptionAlgorithm = Crypto.Algorithm.TripleDES     'use SHA1 or MD5 for Hash..
            Crypto.Encoding = Crypto.EncodingType.Hex
            If Crypto.IsHashAlgorithm Then
                If Crypto.GenerateHash(sActivationCode) Then sEncrString = Crypto.Content
            Else
                Crypto.Key = encKey
                If Crypto.EncryptString(sActivationCode) Then sEncrString = Crypto.Content
            End If
            Crypto.Clear()
            ' An exact, case-sensitive string match decides validity; an empty result from a
            ' failed encryption matches only an empty key.
            Return (sEncrString = strLicKey)
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Critical, cGen.AppName) : Return False : End Try
    End Function

    ''' <summary>
    ''' An empty or whitespace-only argument returns "" without touching Crypto.
    ''' </summary>
    Public Function Encrypt_OR_Decrypt(sValidArg As String, Optional blnDecrypt As Boolean = False) As String
        'Default Encrypt mode, unless you enable blnDecrypt
        Dim sEncrString As String = ""
        Try
            If Trim(sValidArg) <> "" Then
                ' SHA1 is a hash, so encrypt mode returns the hex digest of the argument.
                Crypto.EncryptionAlgorithm = Crypto.Algorithm.SHA1     'use SHA1 or MD5 for Hash..
                Crypto.Encoding = Crypto.EncodingType.Hex 'base64
                If Not (blnDecrypt) Then
                    If Crypto.IsHashAlgorithm Then
                        If Crypto.GenerateHash(sValidArg) Then sEncrString = Crypto.Content
                    Else
                        Crypto.Key = encKey
                        If Crypto.EncryptString(sValidArg) Then sEncrString = Crypto.Content
                    End If
                    Return sEncrString
                Else
                    ' A hash cannot be reversed, so decrypt mode returns "" whenever the algorithm
                    ' is a hash.
                    If Crypto.IsHashAlgorithm Then
                        Crypto.Clear() : Return sEncrString
                    Else
                        Crypto.Key = encKey : Crypto.Encoding = Crypto.EncodingType.Hex 'base64
                        Crypto.Content = sValidArg : If Crypto.DecryptString Then sEncrString = Crypto.Content
                        Return sEncrString
                    End If
                End If
            End If
            Return ""
        Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Critical, cGen.AppName) : Return "" : End Try
    End Function


End Class
