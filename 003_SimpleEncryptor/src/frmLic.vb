' A Windows form that encrypts, decrypts or hashes text typed into it, and encrypts or decrypts
' whole files, through members reached via the imported Crypto import. Those members act as shared
' state: each handler first sets EncryptionAlgorithm, Encoding and usually Key, then calls an
' operation that returns True or False. On True the result is read from Content; on False the text
' of CryptoException.Message is shown. Clear is called after each text or file operation, as the
' existing comments say, to reset that state for the next run.
Imports ObleRa.Security.Encryption.Crypto

Public Class frmLic


    ''' <summary>
    ''' On encrypt, the source box is hashed or encrypted into the output box. On decrypt, the
    ''' output box is read and then overwritten with the plain text.
    ''' </summary>
    Private Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        'Exercise some basic checks
        If (Me.rdoEncrypt.Checked AndAlso tbSourceText.Text.Length.Equals(0)) Then

            MessageBox.Show("You must enter some source text")

        ElseIf (Me.rdoDecrypt.Checked AndAlso tbOutputText.Text.Length.Equals(0)) Then

            MessageBox.Show("You must provide an encrypted string")

        Else
            'Declare variables
            Dim strText As String = String.Empty
            Dim strOutputText As String = String.Empty
            Dim strKey As String = String.Empty

            'Specify example values
            Dim enumAlgorithm As Algorithm = cbAlgorithm.SelectedIndex
            strText = tbSourceText.Text
            strOutputText = tbOutputText.Text
            strKey = tbKey.Text

            'Set options
            If (Me.rdoEncrypt.Checked = True) Then
                EncryptionAlgorithm = enumAlgorithm
                If (rdoHex.Checked = True) Then
                    Encoding = EncodingType.HEX
                Else
                    Encoding = EncodingType.BASE64
                End If
                ' Hashes take no key. Here Key is left as set before, and the digest is read back
                ' from Content.
                If (IsHashAlgorithm) Then
                    If (GenerateHash(strText)) Then
                        Me.tbOutputText.Text = Content
                    Else
                        Me.tbOutputText.Text = CryptoException.Message
                    End If
                Else
                    'Update the key and send along
                    Key = strKey
                    ' EncryptString reports success as a Boolean. The cipher text itself comes
                    ' back through Content, not the return value.
                    If (EncryptString(strText)) Then
                        Me.tbOutputText.Text = Content
                    Else
                        Me.tbOutputText.Text = CryptoException.Message
                    End If
                End If
                'Clear the crypto object and reset
                Clear()

            Else
                'Sending in a hash to decrypt is not allowed
                EncryptionAlgorithm = enumAlgorithm
                If (IsHashAlgorithm) Then
                    'Sending in a hash to decrypt is not allowed
                    Me.tbOutputText.Text = "Cannot decipher a one-way hash"
                    'Clear the crypto object and reset
                    Clear()
                Else
                    'Update the key and send along
                    Key = strKey
                    ' The same hex or Base64 radio buttons set the format for both directions.
                    ' Decrypting therefore expects the format that was chosen when the text was
                    ' encrypted.
                    If (rdoHex.Checked = True) Then
                        Encoding = EncodingType.HEX
                    Else
                        Encoding = EncodingType.BASE64
                    End If
                    'Swap the content for decryption
                    Content = strOutputText
                    'Decrypt
                    If (DecryptString()) Then
                        Me.tbOutputText.Text = Content
                    Else
                        Me.tbOutputText.Text = CryptoException.Message
                    End If
                    'Clear the crypto object and reset
                    Clear()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Selecting index 0 on load keeps SelectedIndex from being -1 when it is later converted to
    ''' Algorithm.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Set the default selection for the algorithm
        Me.cbAlgorithm.SelectedIndex = 0
        Me.cbAlgorithmFile.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Only fills the path box. The file is not opened until the file tab's execute button is
    ''' clicked.
    ''' </summary>
    Private Sub btnInputFile_Click(sender As Object, e As EventArgs) Handles btnInputFile.Click
        With Me.OpenFileDialog1
            .CheckPathExists = True
            .CheckFileExists = True
            If (.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                Me.tbInputFile.Text = .FileName
            End If
        End With
    End Sub

    Private Sub btnOutputFile_Click(sender As Object, e As EventArgs) Handles btnOutputFile.Click
        With Me.SaveFileDialog1
            .CheckPathExists = True
            If (.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                Me.tbOutputFile.Text = .FileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' Uses the same setup order as the text tab, but with the file tab's own controls. The outcome
    ''' is shown in a message box instead of being written to a text box.
    ''' </summary>
    Private Sub btnFileExecute_Click(sender As Object, e As EventArgs) Handles btnFileExecute.Click
        Dim enumAlgorithm As Algorithm = Me.cbAlgorithmFile.SelectedIndex
        Dim strKey As String = Me.tbKeyFile.Text

        EncryptionAlgorithm = enumAlgorithm
        Key = strKey

        If (rdoHexFile.Checked = True) Then
            Encoding = EncodingType.HEX
        Else
            Encoding = EncodingType.BASE64
        End If

        'Ready to go
        If (Me.rdoEncryptFile.Checked = True) Then
            If (EncryptFile(Me.tbInputFile.Text, Me.tbOutputFile.Text)) Then
                MessageBox.Show("File Encrypted")
            Else
                MessageBox.Show(CryptoException.Message)
            End If
            'Clear the crypto object and reset
            Clear()
        Else
            If (DecryptFile(Me.tbInputFile.Text, Me.tbOutputFile.Text)) Then
                MessageBox.Show("File Decrypted")
            Else
                MessageBox.Show(CryptoException.Message)
            End If
            'Clear the crypto object and reset
            Clear()
        End If

    End Sub

    ''' <summary>
    ''' Disposes the form once it has closed, which releases its controls.
    ''' </summary>
    Private Sub frmLic_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Me.Dispose()
    End Sub

End Class
