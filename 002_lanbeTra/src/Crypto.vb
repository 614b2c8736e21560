' Encrypts, decrypts and hashes text and files through shared static state, so only one job's
' settings are in force at a time. Each public method wraps its job in Run, which puts the result
' in Content or keeps the error. Hash and Transform turn bytes into bytes, picking the algorithm
' from EncryptionAlgorithm. Encode and Decode turn those bytes into text and back, as hex or base
' 64. Content is both the output of every call and the input of DecryptString, so a caller must
' read it before the next call.
Imports System.IO
Imports System.Security.Cryptography

Namespace Global.ObleRa.Security.Encryption

    ''' <summary>
    ''' Shared encryption helper used by clsLic and the SimpleEncryptor program. The caller sets
    ''' EncryptionAlgorithm, Encoding and Key, calls a method, reads Content (or CryptoException on
    ''' failure) and calls Clear. Symmetric keys are derived from Key with a fixed salt, so the same
    ''' text and key always give the same output.
    ''' </summary>
    Public Class Crypto

        ' The order follows the algorithm lists of frmLic, which cast SelectedIndex to this type.
        Public Enum Algorithm
            SHA1
            SHA256
            SHA384
            Rijndael
            TripleDES
            RSA
            RC2
            DES
            DSA
            MD5
            RNG
            Base64
            SHA512
            None
        End Enum

        ''' <summary>
        ''' Hex output is upper case with no separators; Decode reads either case.
        ''' </summary>
        Public Enum EncodingType
            Hex
            Base64
        End Enum

        Private Shared ReadOnly Salt As Byte() = System.Text.Encoding.ASCII.GetBytes("lanbeTra.Crypto")

        ''' <summary>
        ''' Clear puts these back to their starting values, so a caller that skips Clear passes its
        ''' algorithm, encoding and key on to the next caller.
        ''' </summary>
        Public Shared Property EncryptionAlgorithm As Algorithm = Algorithm.None
        Public Shared Property Encoding As EncodingType = EncodingType.Hex
        Public Shared Property Key As String = ""
        Public Shared Property Content As String = ""
        Private Shared oException As Exception

        ' The error of the last call that failed, Nothing after a success or Clear.
        Public Shared ReadOnly Property CryptoException As Exception
            Get
                Return oException
            End Get
        End Property

        ''' <summary>
        ''' EncryptFile uses this to choose between a digest and a cipher, and Transform uses it to
        ''' choose its error message.
        ''' </summary>
        Public Shared ReadOnly Property IsHashAlgorithm As Boolean
            Get
                Select Case EncryptionAlgorithm
                    Case Algorithm.SHA1, Algorithm.SHA256, Algorithm.SHA384, Algorithm.SHA512, Algorithm.MD5
                        Return True
                End Select
                Return False
            End Get
        End Property

        Public Shared Function GenerateHash(sText As String) As Boolean
            ' With None, Base64 or a cipher selected, Hash throws, so this returns False and
            ' CryptoException holds the error.
            Return Run(Function() Encode(Hash(System.Text.Encoding.UTF8.GetBytes(sText))))
        End Function

        Public Shared Function EncryptString(sText As String) As Boolean
            Return Run(Function() Encode(Transform(System.Text.Encoding.UTF8.GetBytes(sText), True)))
        End Function

        ''' <summary>
        ''' The input is the encoded text already in Content, which the plain text then replaces; it
        ''' must be in the same Encoding that produced it.
        ''' </summary>
        Public Shared Function DecryptString() As Boolean
            Return Run(Function() System.Text.Encoding.UTF8.GetString(Transform(Decode(Content), False)))
        End Function

        ''' <summary>
        ''' The file written is encoded text, not raw bytes. With a hash algorithm it holds only the
        ''' digest, which cannot be decrypted.
        ''' </summary>
        Public Shared Function EncryptFile(sSource As String, sDest As String) As Boolean
            Return Run(Function()
                           Dim bData As Byte() = File.ReadAllBytes(sSource)
                           Dim sOut As String = Encode(If(IsHashAlgorithm, Hash(bData), Transform(bData, True)))
                           File.WriteAllText(sDest, sOut)
                           Return sOut
                       End Function)
        End Function

        ''' <summary>
        ''' Surrounding whitespace in the file is trimmed before decoding. The job returns Content,
        ''' so after success Content keeps its earlier value, and the decrypted bytes exist only in
        ''' sDest.
        ''' </summary>
        Public Shared Function DecryptFile(sSource As String, sDest As String) As Boolean
            Return Run(Function()
                           File.WriteAllBytes(sDest, Transform(Decode(File.ReadAllText(sSource).Trim()), False))
                           Return Content
                       End Function)
        End Function

        Public Shared Sub Clear()
            EncryptionAlgorithm = Algorithm.None
            Encoding = EncodingType.Hex
            Key = ""
            Content = ""
            oException = Nothing
        End Sub

        ' Runs one job; its result becomes Content, and a failure is kept in CryptoException.
        Private Shared Function Run(job As Func(Of String)) As Boolean
            Try
                Content = job()
                oException = Nothing
                Return True
            Catch ex As Exception
                oException = ex
                Return False
            End Try
        End Function

        Private Shared Function Hash(bData As Byte()) As Byte()
            Dim oHash As HashAlgorithm
            Select Case EncryptionAlgorithm
                Case Algorithm.SHA1 : oHash = New SHA1Managed()
                Case Algorithm.SHA256 : oHash = New SHA256Managed()
                Case Algorithm.SHA384 : oHash = New SHA384Managed()
                Case Algorithm.SHA512 : oHash = New SHA512Managed()
                Case Algorithm.MD5 : oHash = New MD5CryptoServiceProvider()
                Case Else : Throw New CryptographicException(EncryptionAlgorithm.ToString & " is not a hash algorithm")
            End Select
            Using oHash
                Return oHash.ComputeHash(bData)
            End Using
        End Function

        Private Shared Function Transform(bData As Byte(), blnEncrypt As Boolean) As Byte()
            Select Case EncryptionAlgorithm
                ' No cipher is applied here, so the output is only the Encode of the input. Base64
                ' combined with Hex encoding gives hex.
                Case Algorithm.None, Algorithm.Base64
                    Return bData
                Case Algorithm.RSA
                    ' The key pair is kept in a key container named after the key, so that the same
                    ' key decrypts what it encrypted.
                    Dim oParams As New CspParameters With {.KeyContainerName = "lanbeTra." & Key}
                    ' fOAEP False selects PKCS#1 v1.5 padding; with a 1024-bit key one call
                    ' encrypts at most 117 bytes.
                    Using oRSA As New RSACryptoServiceProvider(1024, oParams)
                        Return If(blnEncrypt, oRSA.Encrypt(bData, False), oRSA.Decrypt(bData, False))
                    End Using
                Case Algorithm.Rijndael, Algorithm.TripleDES, Algorithm.RC2, Algorithm.DES
                    Dim oAlg As SymmetricAlgorithm
                    Select Case EncryptionAlgorithm
                        Case Algorithm.Rijndael : oAlg = New RijndaelManaged()
                        Case Algorithm.TripleDES : oAlg = New TripleDESCryptoServiceProvider()
                        Case Algorithm.RC2 : oAlg = New RC2CryptoServiceProvider()
                        Case Else : oAlg = New DESCryptoServiceProvider()
                    End Select
                    Using oAlg
                        ' Key and IV come from one derived stream, key bytes first. For example,
                        ' Rijndael's default 256-bit key and 128-bit block take 32 bytes and then
                        ' 16. TripleDES takes 24 and then 8. A Nothing Key derives as "".
                        Using oDerive As New Rfc2898DeriveBytes(If(Key, ""), Salt, 1000)
                            oAlg.Key = oDerive.GetBytes(oAlg.KeySize \ 8)
                            oAlg.IV = oDerive.GetBytes(oAlg.BlockSize \ 8)
                        End Using
                        Using oTrans As ICryptoTransform = If(blnEncrypt, oAlg.CreateEncryptor(), oAlg.CreateDecryptor())
                            Return oTrans.TransformFinalBlock(bData, 0, bData.Length)
                        End Using
                    End Using
                Case Else
                    ' RNG, DSA and the hash algorithms reach this branch.
                    If IsHashAlgorithm Then Throw New CryptographicException("Cannot decipher a one-way hash")
                    Throw New CryptographicException(EncryptionAlgorithm.ToString & " cannot encrypt or decrypt text")
            End Select
        End Function

        Private Shared Function Encode(bData As Byte()) As String
            If Encoding = EncodingType.Base64 Then Return Convert.ToBase64String(bData)
            ' For example, bytes 0A and FF give "0AFF".
            Return BitConverter.ToString(bData).Replace("-", "")
        End Function

        Private Shared Function Decode(sText As String) As Byte()
            If Encoding = EncodingType.Base64 Then Return Convert.FromBase64String(sText)
            ' Each byte needs two hex digits, so "0AFF" gives two bytes, and a text of odd length
            ' cannot be split.
            If sText.Length Mod 2 <> 0 Then Throw New FormatException("The encrypted text is not in hex")
            Dim bData(sText.Length \ 2 - 1) As Byte
            For i As Integer = 0 To bData.Length - 1
                bData(i) = Convert.ToByte(sText.Substring(i * 2, 2), 16)
            Next
            Return bData
        End Function

    End Class

End Namespace
