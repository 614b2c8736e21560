' Unit tests for the lanbeTra helper library. They cover text and SQL cleaning, spelling numbers
' in Indian and international grouping, file and zip operations, preference-file encryption and
' licence hashing. Hardware ids are checked against what Linux exposes under /proc and /sys. Each
' test gets a fresh empty folder under the temp directory, made in SetUp and deleted with its
' contents in TearDown, so no test sees another's files. Calls that may raise message boxes run
' inside Answer, whose result is the list of message texts shown.
Imports NUnit.Framework
Imports lanbeTra

<TestFixture>
Public Class LanbeTraTests

    Private sDir As String

    <SetUp>
    Public Sub MakeFolder()
        ' A GUID in "N" form gives each test a unique folder name with no separators. The trailing
        ' separator lets tests build paths by plain concatenation, as in sDir & "pref.ini".
        sDir = IO.Path.Combine(IO.Path.GetTempPath(), "LanbeTraTests", Guid.NewGuid().ToString("N")) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(sDir)
    End Sub

    <TearDown>
    Public Sub RemoveFolder()
        ' The recursive delete removes everything a test wrote. The locking test closes its
        ' exclusive handle in a Using block before this runs.
        IO.Directory.Delete(sDir, True)
    End Sub

    <Test>
    Public Sub AppDetailsAreSharedByEveryClsGen()
        Dim cFirst As New clsGen With {.AppName = "Village Accounts", .AppPath = sDir}
        ' AppName set on one instance is read back from a fresh one, so the value must live in
        ' state shared by all instances.
        Assert.That(New clsGen().AppName, [Is].EqualTo("Village Accounts"))
        ' Msg with blnErrLog writes the line to the log file in AppPath.
        Answer(Sub() cFirst.Msg("Disk full", False, True))
        ' Single needs exactly one file in the test folder to contain the message, so the log must
        ' go into AppPath and be written once.
        Assert.That(IO.Directory.GetFiles(sDir).Single(Function(f) IO.File.ReadAllText(f).Contains("Disk full")), [Is].Not.Null)
    End Sub

    <Test>
    Public Sub CleansTextForSql()
        Dim cGen As New clsGen
        ' TrimQ trims the spaces and turns the apostrophe into a backtick so the text can sit
        ' inside a quoted SQL literal. With the arguments True, False the result is upper-cased
        ' and keeps the apostrophe.
        Assert.That(cGen.TrimQ(" O'Neil "), [Is].EqualTo("O`Neil"))
        Assert.That(cGen.TrimQ(" O'Neil ", True, False), [Is].EqualTo("O'NEIL"))
        ' A DBNull field gives an empty string rather than raising.
        Assert.That(cGen.TrimQ(DBNull.Value), [Is].EqualTo(""))
        ' Empty or unparsable text becomes the SQL keyword NULL. A valid date becomes a
        ' space-padded DateValue('...') call whose date is formatted as CDate renders it in the
        ' current culture, so the expected text is built the same way rather than written out.
        Assert.That(cGen.TrimD(""), [Is].EqualTo("NULL"))
        Assert.That(cGen.TrimD("not a date"), [Is].EqualTo("NULL"))
        Assert.That(cGen.TrimD(New Date(2020, 8, 15).ToShortDateString()), [Is].EqualTo(" DateValue('" & CDate(New Date(2020, 8, 15).ToShortDateString()) & "') "))
    End Sub

    <Test>
    Public Sub KeepsOnlyTheWantedCharacters()
        Dim cGen As New clsGen
        ' Each filter drops every character outside its class, so "12/3A" keeps its slash and
        ' loses only the letter.
        Assert.That(cGen.OnlyInteger("12 a-3"), [Is].EqualTo("123"))
        Assert.That(cGen.OnlyAlphabet("A-12 b"), [Is].EqualTo("Ab"))
        Assert.That(cGen.OnlySFNo("12/3A"), [Is].EqualTo("12/3"))
        ' The backslash is appended only when the path does not already end in one, so calling
        ' AddSlash twice is harmless.
        Assert.That(cGen.AddSlash("C:\Data"), [Is].EqualTo("C:\Data\"))
        Assert.That(cGen.AddSlash("C:\Data\"), [Is].EqualTo("C:\Data\"))
        ' A non-ASCII letter counts as Unicode; a plain ASCII string of letters and punctuation
        ' does not.
        Assert.That(cGen.IsUnicode("café"), [Is].True)
        Assert.That(cGen.IsUnicode("g[d;ir"), [Is].False)
    End Sub

    <Test>
    Public Sub SpellsAmountsInIndianGrouping()
        ' 123456789 splits from the right as 12 | 34 | 56 | 789, which gives crores, lakhs,
        ' thousands and the rest. The result carries surrounding spaces, hence the Trim.
        Dim sWords As String = New clsGen().SpellNumber("123456789")
        Assert.That(sWords.Trim(), [Is].EqualTo("Rupees Twelve Crores Thirty Four Lakhs Fifty Six Thousand Seven Hundred Eighty Nine Only"))
        ' A ten-digit amount is refused with a message string instead of words.
        Assert.That(New clsGen().SpellNumber("1000000000"), [Is].EqualTo("Digit exceed Maximum limit"))
    End Sub

    <Test>
    Public Sub WritesNumbersInWords()
        Dim cWord As New NumtoWord
        ' NumtoWord uses million grouping, "and" after hundreds and hyphenated tens, unlike
        ' SpellNumber's crores and lakhs.
        Assert.That(cWord.GetNumberWords(1234567), [Is].EqualTo("one million two hundred and thirty-four thousand five hundred and sixty-seven"))
        ' The digits after the point are read one by one. GetDigitWords reads a whole number the
        ' same way.
        Assert.That(cWord.GetNumberWords(12.5D), [Is].EqualTo("twelve point five"))
        Assert.That(cWord.GetDigitWords(407), [Is].EqualTo("four zero seven"))
    End Sub

    <Test>
    Public Sub WorksWithFilesAndFolders()
        Dim cF As New clsFileOP
        Dim sSub As String = sDir & "Exported"
        ' CreateDirectory reports success as a Boolean.
        Assert.That(cF.CreateDirectory(sSub), [Is].True)
        Assert.That(cF.FolderIsExists(sSub), [Is].True)
        cF.Write_Text_File(sSub & "/a.txt", "line 1", False)
        ' The last argument chooses append over overwrite. Each write ends with a newline, which
        ' is why the read-back ends in vbNewLine.
        cF.Write_Text_File(sSub & "/a.txt", "line 2", True)
        Assert.That(cF.Read_Text_File(sSub & "/a.txt"), [Is].EqualTo("line 1" & vbNewLine & "line 2" & vbNewLine))
        cF.CopyFile(sSub & "/a.txt", sSub & "/b.txt")
        Assert.That(cF.FileIsExists(sSub & "/b.txt"), [Is].True)
        Assert.That(cF.FileInUse(sSub & "/b.txt"), [Is].False)
        ' FileShare.None holds an exclusive lock, and FileInUse must report True only while this
        ' handle is open. The Using closes it before DeleteFiles and TearDown.
        Using IO.File.Open(sSub & "/b.txt", IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
            Assert.That(cF.FileInUse(sSub & "/b.txt"), [Is].True)
        End Using
        cF.DeleteFiles(sSub, "*.txt")
        Assert.That(IO.Directory.GetFiles(sSub), [Is].Empty)
    End Sub

    <Test>
    Public Sub ZipsAFolderAndUnzipsIt()
        Dim cZip As New clsZip
        IO.Directory.CreateDirectory(sDir & "src/inner")
        IO.File.WriteAllText(sDir & "src/one.txt", "1")
        IO.File.WriteAllText(sDir & "src/inner/two.txt", "2")
        ' Unzipping restores the inner subfolder, so entries keep their paths relative to src.
        cZip.ZipIT_New(sDir & "pack.zip", sDir & "src", "*.*", "", "pass")
        cZip.UnZipIT_New(sDir & "pack.zip", sDir & "out", "pass")
        Assert.That(IO.File.ReadAllText(sDir & "out/inner/two.txt"), [Is].EqualTo("2"))
        ' The extra argument names one entry, so only that file is extracted and the folder holds
        ' nothing else.
        cZip.UnZipIT_New(sDir & "pack.zip", sDir & "one", "pass", "one.txt")
        Assert.That(IO.Directory.GetFiles(sDir & "one").Select(Function(f) IO.Path.GetFileName(f)), [Is].EqualTo({"one.txt"}))
        ' Same-named files in two subfolders are both kept.
        IO.Directory.CreateDirectory(sDir & "src/other")
        IO.File.WriteAllText(sDir & "src/other/two.txt", "3")
        ' The password is left out of both calls here.
        cZip.ZipIT_New(sDir & "both.zip", sDir & "src", "*.txt")
        cZip.UnZipIT_New(sDir & "both.zip", sDir & "both")
        Assert.That(IO.File.ReadAllText(sDir & "both/other/two.txt"), [Is].EqualTo("3"))
    End Sub

    <Test>
    Public Sub EncryptsAndDecryptsPreferenceFiles()
        Dim cLic As New clsLic
        IO.File.WriteAllText(sDir & "pref.ini", "[Pref]" & vbNewLine & "Line1=Update Tbl_Pref Set UOM = 1")
        ' The encrypted copy must not show the SQL text in the clear, and decrypting it must give
        ' the original line back.
        Assert.That(cLic.Encrypt_Decrypt_File(sDir & "pref.ini", sDir & "pref.enc", True), [Is].True)
        Assert.That(IO.File.ReadAllText(sDir & "pref.enc"), Does.Not.Contain("Tbl_Pref"))
        Assert.That(cLic.Encrypt_Decrypt_File(sDir & "pref.enc", sDir & "back.ini", False), [Is].True)
        Assert.That(IO.File.ReadAllText(sDir & "back.ini"), Does.Contain("Update Tbl_Pref Set UOM = 1"))
    End Sub

    <Test>
    Public Sub HashesAndRefusesAWrongLicenceKey()
        Dim cLic As New clsLic
        ' In the default mode "abc" gives a fixed 40-character uppercase hex digest. In the other
        ' mode it gives empty text, and blank input also gives empty text.
        Assert.That(cLic.Encrypt_OR_Decrypt("abc"), [Is].EqualTo("A9993E364706816ABA3E25717850C26C9CD0D89D"))
        Assert.That(cLic.Encrypt_OR_Decrypt("abc", True), [Is].EqualTo(""))
        Assert.That(cLic.Encrypt_OR_Decrypt("  "), [Is].EqualTo(""))
        ' blnValid starts True, so the assertion fails unless the lambda really assigns False for
        ' the made-up key.
        Dim blnValid As Boolean = True
        Answer(Sub() blnValid = cLic.IsValidLicenseKey("0123456789ABCDEF"))
        Assert.That(blnValid, [Is].False)
    End Sub

    <Test>
    Public Sub FindsTheWindowsFolderThatHoldsSystem32()
        ' The returned folder must end with a separator, since System32 is appended directly.
        Assert.That(IO.Directory.Exists(New clsGen().GetWinDir() & "System32"), [Is].True)
    End Sub

    <Test>
    Public Sub ReadsTheHardwareIdsThatLinuxShows()
        Dim cHard As New clsHardware, sBoard As String = "/sys/class/dmi/id/board_serial"
        ' Each interface's MAC as Mono's network API gives it.
        For Each bMAC In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().Select(Function(n) n.GetPhysicalAddress.GetAddressBytes).Where(Function(b) b.Any(Function(x) x <> 0))
            ' Each interface MAC that is not all zeros, written as colon-separated hex pairs, must
            ' appear in GetMACAddress's text.
            Assert.That(New clsGen().GetMACAddress(), Does.Contain(BitConverter.ToString(bMAC).Replace("-", ":")))
        Next
        ' CPUID 1's EDX and EAX in hex, as WMI gives them, where Linux shows an x86 processor.
        Assert.That(clsHardware.GetProcessorID(), Does.Match(If(IO.File.ReadAllText("/proc/cpuinfo").Contains("cpu family"), "^[0-9A-F]{16}$", "^$")))
        ' When board_serial is absent, the expected ID is empty text rather than an exception.
        Assert.That(cHard.GetMotherBoardID(), [Is].EqualTo(If(IO.File.Exists(sBoard), IO.File.ReadAllText(sBoard).Trim(), "")))
        ' The expected model is that of the last block device, in name order, that has a model
        ' file, or empty when none does.
        Assert.That(cHard.GetHardDiskModel(), [Is].EqualTo(If(IO.Directory.GetDirectories("/sys/block").OrderBy(Function(d) d).Select(Function(d) d & "/device/model").Where(AddressOf IO.File.Exists).Select(Function(f) IO.File.ReadAllText(f).Trim()).LastOrDefault(), "")))
    End Sub

    <Test>
    Public Sub RegDateSetsTheShortDateFormatThatWindowsReadsBack()
        ' The kernel32 stand-in keeps the user's locale settings in the user's config folder: here the test's own.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", sDir)
        ' An empty Answer result means RegDate raised no message. The format is then read back
        ' through clsGen's own private GetLocaleInfo declaration, found by reflection.
        Assert.That(Answer(Sub() Call New clsGen().RegDate("dd-MM-yyyy")), [Is].Empty)
        ' The arguments are a locale, a locale type, an 80-character buffer and its length. The
        ' call leaves the text in the argument array, and its count includes the terminating null,
        ' hence iLen - 1.
        Dim oArgs() As Object = {0, 31, Space(80), 80}
        Dim iLen As Integer = GetType(clsGen).GetMethod("GetLocaleInfo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, oArgs)
        Assert.That(Left(oArgs(2), iLen - 1), [Is].EqualTo("dd-MM-yyyy"))
    End Sub

    <Test>
    Public Sub SpellsAThousandsGroupOfNinetyNine()
        ' 199000 splits as 1 lakh and 99 thousand. The ninety-nine group must not produce a
        ' Hundred word, and the lakh word stays plural for one.
        Assert.That(New clsGen().SpellNumber("199000"), Does.StartWith(" Rupees One Lakhs Ninety Nine Thousand").And.Not.Contain("Hundred"))
    End Sub

    <Test>
    Public Sub KeepsTheSignOfANegativeFraction()
        ' The integer part of -0.5 is zero, so the sign has to be kept apart from it.
        Assert.That(New NumtoWord().GetNumberWords(-0.5D), [Is].EqualTo("negative zero point five"))
    End Sub

End Class
