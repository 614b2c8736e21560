' Tests of clsINI's jobs on INI files, through the kernel32 stand-in (stubs/kernel32) that lanbeTra.dll.config maps.
Imports System.IO
Imports NUnit.Framework
Imports lanbeTra

<TestFixture>
Public Class ClsIniTests

    ''' <summary>
    ''' NUnit keeps one fixture instance for all its tests, so this clsINI is shared between them;
    ''' each test still gets a fresh folder.
    ''' </summary>
    Private cIni As New clsINI
    Private sDir As String
    Private sINI As String

    <SetUp>
    Public Sub MakeFolder()
        sDir = Path.Combine(Path.GetTempPath(), "ClsIniTests" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        ' Joined with a backslash, as the program builds its paths.
        sINI = sDir & "\Config.ini"
    End Sub

    <TearDown>
    Public Sub RemoveFolder()
        Directory.Delete(sDir, True)
    End Sub

    ''' <summary>
    ''' Reads through Path.Combine rather than sINI, so the content checks also show that the
    ''' backslash-joined path reaches the same file.
    ''' </summary>
    Private Function FileText() As String
        Return File.ReadAllText(Path.Combine(sDir, "Config.ini"))
    End Function

    <Test>
    Public Sub IniRead_GivesDefault_WhenKeyMissing()
        File.WriteAllText(Path.Combine(sDir, "Config.ini"), "[DB]" & vbCrLf & "ShowBackupFolder=1" & vbCrLf)
        ' Section and key match without regard to case; a missing key gives the default, which is
        ' "" when none is passed.
        Assert.AreEqual("1", cIni.IniRead(sINI, "db", "showbackupfolder", "0"))
        Assert.AreEqual("0", cIni.IniRead(sINI, "DB", "BackupDays", "0"))
        Assert.AreEqual("", cIni.IniRead(sINI, "Village", "VillCode"))
    End Sub

    <Test>
    Public Sub IniSave_CreatesFile_ThenIniReadGivesValue()
        cIni.IniSave(sINI, "Village", "VillName", "Kovilpatti North")
        cIni.IniSave(sINI, "Village", "VillCode", "007")
        ' Saving an existing key replaces its value in place: the exact file text below holds one
        ' VillCode line, after VillName, with CRLF endings.
        cIni.IniSave(sINI, "Village", "VillCode", "012")
        Assert.AreEqual("Kovilpatti North", cIni.IniRead(sINI, "Village", "VillName"))
        Assert.AreEqual("012", cIni.IniRead(sINI, "Village", "VillCode"))
        Assert.AreEqual("[Village]" & vbCrLf & "VillName=Kovilpatti North" & vbCrLf & "VillCode=012" & vbCrLf, FileText())
    End Sub

    <Test>
    Public Sub IniRemoveKey_RemovesOnlyThatKey()
        cIni.IniSave(sINI, "Village", "VillName", "Kovilpatti North")
        cIni.IniSave(sINI, "Village", "VillCode", "012")
        cIni.IniRemoveKey(sINI, "Village", "VillName")
        Assert.AreEqual("none", cIni.IniRead(sINI, "Village", "VillName", "none"))
        Assert.AreEqual("012", cIni.IniRead(sINI, "Village", "VillCode"))
    End Sub

    <Test>
    Public Sub IniRemoveSection_RemovesSectionAndItsKeys()
        cIni.IniSave(sINI, "Village", "VillCode", "012")
        cIni.IniSave(sINI, "DB", "ShowBackupFolder", "1")
        cIni.IniRemoveSection(sINI, "Village")
        Assert.AreEqual("", cIni.IniRead(sINI, "Village", "VillCode"))
        Assert.AreEqual("", cIni.IniReadSection(sINI, "Village"))
        Assert.AreEqual("1", cIni.IniRead(sINI, "DB", "ShowBackupFolder"))
        Assert.AreEqual("[DB]" & vbCrLf & "ShowBackupFolder=1" & vbCrLf, FileText())
    End Sub

    <Test>
    Public Sub IniReadSection_GivesPairsSeparatedByNull()
        cIni.IniSave(sINI, "Taluk", "T1", "Kovilpatti")
        cIni.IniSave(sINI, "Taluk", "T2", "Ettayapuram")
        cIni.IniSave(sINI, "DB", "ShowBackupFolder", "1")
        ' Pairs come back joined by a null character with none after the last, and the section
        ' name matches without regard to case.
        Assert.AreEqual("T1=Kovilpatti" & vbNullChar & "T2=Ettayapuram", cIni.IniReadSection(sINI, "taluk"))
        Assert.AreEqual("", cIni.IniReadSection(sINI, "Village"))
    End Sub

    <Test>
    Public Sub IniSaveSection_ReplacesSectionWithEveryPair()
        cIni.IniSave(sINI, "New", "old", "x")
        ' The pairs string ends with a null that is not in what is read back, and the earlier key
        ' old is gone.
        cIni.IniSaveSection(sINI, "New", "a=1" & vbNullChar & "b=2" & vbNullChar)
        Assert.AreEqual("a=1" & vbNullChar & "b=2", cIni.IniReadSection(sINI, "New"))
    End Sub

End Class
