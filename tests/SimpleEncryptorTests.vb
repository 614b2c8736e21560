' Drives the frmLic form as a user would: each test picks the algorithm, direction and output
' format through Choose, then presses execute through Execute. It then checks either the output
' text or, through Answer, the message boxes shown. A fresh form is shown before and closed after
' every test, so no test sees text, keys or selections left by another. The file test writes its
' plain, encrypted and decrypted files in one fixed folder under the temp path.
Imports NUnit.Framework
Imports SimpleEncryptor

<TestFixture>
Public Class SimpleEncryptorTests

    Private frm As frmLic

    <SetUp>
    Public Sub Open()
        frm = New frmLic()
        frm.Show()
    End Sub

    <TearDown>
    Public Sub Close()
        frm.Close()
    End Sub

    ''' <summary>
    ''' An algorithm name missing from the list gives IndexOf -1, which clears the selection instead
    ''' of failing here; blnHex False checks the control named RadioButton1.
    ''' </summary>
    Private Sub Choose(sAlgorithm As String, blnEncrypt As Boolean, blnHex As Boolean)
        Dim cbo As ComboBox = Find(Of ComboBox)(frm, "cbAlgorithm")
        cbo.SelectedIndex = cbo.Items.IndexOf(sAlgorithm)
        Find(Of RadioButton)(frm, If(blnEncrypt, "rdoEncrypt", "rdoDecrypt")).Checked = True
        Find(Of RadioButton)(frm, If(blnHex, "rdoHex", "RadioButton1")).Checked = True
    End Sub

    ''' <summary>
    ''' PerformClick runs the click handler before returning, so the output box already holds its
    ''' result when it is read.
    ''' </summary>
    Private Function Execute() As String
        Find(Of Button)(frm, "btnExecute").PerformClick()
        Return Find(Of TextBox)(frm, "tbOutputText").Text
    End Function

    <TestCase("Rijndael", True)>
    <TestCase("Triple-DES", False)>
    <TestCase("DES", True)>
    <TestCase("RC2", False)>
    <TestCase("RSA", True)>
    <TestCase("Base-64", False)>
    Public Sub EncryptsTextAndDecryptsItBack(sAlgorithm As String, blnHex As Boolean)
        Find(Of TextBox)(frm, "tbSourceText").Text = "Village account 10(1)"
        Choose(sAlgorithm, True, blnHex)
        Dim sCipher As String = Execute()
        Assert.That(sCipher, [Is].Not.Empty.And.Not.EqualTo("Village account 10(1)"))
        ' Nothing is retyped before decrypting, so this passes only when the form takes its input
        ' from what encrypting left in the output box.
        Choose(sAlgorithm, False, blnHex)
        Assert.That(Execute(), [Is].EqualTo("Village account 10(1)"))
    End Sub

    <Test>
    Public Sub HashesTextInHexAndBase64()
        Find(Of TextBox)(frm, "tbSourceText").Text = "abc"
        Choose("SHA-256 (Hash)", True, True)
        Assert.That(Execute(), [Is].EqualTo("BA7816BF8F01CFEA414140DE5DAE2223B00361A396177A9CB410FF61F20015AD"))
        Choose("MD5 (Hash)", True, False)
        Assert.That(Execute(), [Is].EqualTo("kAFQmDzST7DWlj99KOF/cg=="))
    End Sub

    <Test>
    Public Sub RefusesToDecipherAHash()
        Find(Of TextBox)(frm, "tbOutputText").Text = "A9993E364706816ABA3E25717850C26C9CD0D89D"
        Choose("SHA-1 (Hash)", False, True)
        Assert.That(Execute(), [Is].EqualTo("Cannot decipher a one-way hash"))
    End Sub

    <Test>
    Public Sub AsksForTheMissingText()
        ' The fresh form's text boxes are empty, so both directions reach their empty-input
        ' message, which Answer closes with OK.
        Choose("Rijndael", True, True)
        Assert.That(Answer(Sub() Execute()), [Is].EqualTo({"You must enter some source text"}))
        Choose("Rijndael", False, True)
        Assert.That(Answer(Sub() Execute()), [Is].EqualTo({"You must provide an encrypted string"}))
    End Sub

    <Test>
    Public Sub WrongKeyDoesNotDecrypt()
        Find(Of TextBox)(frm, "tbSourceText").Text = "secret"
        Find(Of TextBox)(frm, "tbKey").Text = "first key"
        Choose("Triple-DES", True, True)
        Execute()
        Find(Of TextBox)(frm, "tbKey").Text = "other key"
        Choose("Triple-DES", False, True)
        ' Only inequality is checked, since a wrong key may yield scrambled text or whatever other
        ' text the form shows.
        Assert.That(Execute(), [Is].Not.EqualTo("secret"))
    End Sub

    <Test>
    Public Sub EncryptsAFileAndDecryptsItBack()
        ' CreateDirectory does nothing when the folder exists, and WriteAllText overwrites, so
        ' repeated runs reuse the same paths.
        Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "SimpleEncryptorTests")
        IO.Directory.CreateDirectory(sDir)
        Dim sPlain As String = IO.Path.Combine(sDir, "plain.txt"), sEnc As String = IO.Path.Combine(sDir, "plain.enc"), sBack As String = IO.Path.Combine(sDir, "back.txt")
        IO.File.WriteAllText(sPlain, "Rain 12 mm in July")
        Find(Of TabControl)(frm, "TabControl2").SelectedIndex = 1
        Dim cbo As ComboBox = Find(Of ComboBox)(frm, "cbAlgorithmFile")
        cbo.SelectedIndex = cbo.Items.IndexOf("Rijndael")
        Find(Of TextBox)(frm, "tbKeyFile").Text = "file key"
        Find(Of TextBox)(frm, "tbInputFile").Text = sPlain
        Find(Of TextBox)(frm, "tbOutputFile").Text = sEnc
        Find(Of RadioButton)(frm, "rdoEncryptFile").Checked = True
        Assert.That(Answer(Sub() Find(Of Button)(frm, "btnFileExecute").PerformClick()), [Is].EqualTo({"File Encrypted"}))
        ' Only the absence of the plain word is checked, with the encrypted bytes read back as
        ' text.
        Assert.That(IO.File.ReadAllText(sEnc), Does.Not.Contain("Rain"))
        Find(Of TextBox)(frm, "tbInputFile").Text = sEnc
        Find(Of TextBox)(frm, "tbOutputFile").Text = sBack
        Find(Of RadioButton)(frm, "rdoDecryptFile").Checked = True
        Assert.That(Answer(Sub() Find(Of Button)(frm, "btnFileExecute").PerformClick()), [Is].EqualTo({"File Decrypted"}))
        Assert.That(IO.File.ReadAllText(sBack), [Is].EqualTo("Rain 12 mm in July"))
    End Sub

End Class
