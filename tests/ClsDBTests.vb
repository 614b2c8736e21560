' Each test runs on its own database file in the temp folder, made by piping the schema script
' into the sqlite3 command-line tool and deleted after the test. clsDB gets the file through its
' connection string, while every call also hands it CN, a connection from JetSqliteFactory that
' the tests themselves never open. Results are checked through clsDB's own reading calls, and
' steps run through Answer must leave its returned message list empty.
Imports System.Data.Common
Imports NUnit.Framework
Imports lanbeTra

' clsDB's DbConnection jobs on a database made from the shipped schema (Data.sql), through the JetSqlite provider.
<TestFixture>
Public Class ClsDBTests

    Private sFile As String
    Private cDB As clsDB
    Private CN As DbConnection

    <SetUp>
    Public Sub MakeDatabase()
        Dim sDir = TestContext.CurrentContext.TestDirectory
        ' Climbs from the test output folder to the one holding CalroNia.sln; if no folder up to
        ' the root holds it, GetDirectoryName gives Nothing and Path.Combine throws.
        While Not IO.File.Exists(IO.Path.Combine(sDir, "CalroNia.sln"))
            sDir = IO.Path.GetDirectoryName(sDir)
        End While
        ' A new GUID per test keeps runs apart; sqlite3 writes an SQLite database into the file
        ' despite its .mdb name.
        sFile = IO.Path.Combine(IO.Path.GetTempPath(), "ClsDBTests_" & Guid.NewGuid().ToString("N") & ".mdb")
        ' With -bail, sqlite3 stops at the first statement of the script that fails.
        Dim psi As New ProcessStartInfo("sqlite3", "-bail """ & sFile & """") With {.RedirectStandardInput = True, .UseShellExecute = False}
        Using p = Process.Start(psi)
            p.StandardInput.Write(IO.File.ReadAllText(IO.Path.Combine(sDir, "001_CalroNiaModern", "src", "Data", "Data.sql")))
            ' Closing standard input ends the script for sqlite3, which then exits; without it
            ' WaitForExit would wait forever.
            p.StandardInput.Close()
            p.WaitForExit()
        End Using
        cDB = New clsDB With {.ConnectionString = String.Format("Data Source={0};Password={1}", sFile, "pwd")}
        CN = JetSqlite.JetSqliteFactory.Instance.CreateConnection()
    End Sub

    <TearDown>
    Public Sub RemoveDatabase()
        ' CN is disposed before the file is deleted, so that no open connection may still hold it.
        CN.Dispose()
        IO.File.Delete(sFile)
    End Sub

    <Test>
    Public Sub FillDataReadsYesNoAsBoolean()
        ' Active must match TRUE as a Yes/No column, and the count of one rests on the rows
        ' Data.sql itself puts in Tbl_Vill.
        Dim dt = cDB.FillData("Select * from Tbl_Vill Where Active = TRUE", CN)
        Assert.That(dt.Rows.Count, [Is].EqualTo(1))
        Assert.That(dt.Rows(0)("Active"), [Is].EqualTo(True))
    End Sub

    <Test>
    Public Sub UpdateDBAndExecuteQueryWriteWhatGetValueAtReads()
        Dim msgs = Answer(Sub()
                              cDB.UpdateDB("Insert into Tbl_Patta (PattaNo, OwnerName) Values ('12', 'Raman')", CN)
                              Assert.That(cDB.ExecuteQuery("Update Tbl_Patta Set Patta_No = Val(PattaNo) Where PattaNo = '12'", CN), [Is].True)
                          End Sub)
        Assert.That(msgs, [Is].Empty)
        ' Patta_No is filled by Val(PattaNo), yet GetValueAt is expected to give it back as the
        ' string "12".
        Assert.That(cDB.GetValueAt(CN, "Select Patta_No from Tbl_Patta Where PattaNo = '12'"), [Is].EqualTo("12"))
    End Sub

    <Test>
    Public Sub RecFoundMatchesDatesWrittenWithDateValue()
        ' sDay goes into the SQL unquoted, so TrimD must turn the culture's short date into a
        ' complete date expression; the same form is used both to write and to compare.
        Dim sDay = cDB.cGen.TrimD(New Date(2024, 6, 24).ToShortDateString())
        cDB.UpdateDB("Insert Into Tbl_Rain (RainDate, Remarks) Values(" & sDay & ", 'Heavy')", CN)
        Assert.That(cDB.RecFound("Select * from Tbl_Rain Where RainDate = " & sDay, CN), [Is].True)
        ' 25 June is after the stored 24 June, so the strict > finds no row.
        Assert.That(cDB.RecFound("Select * from Tbl_Rain Where RainDate > " & cDB.cGen.TrimD(New Date(2024, 6, 25).ToShortDateString()), CN), [Is].False)
        Assert.That(cDB.GetRowValueAt("Select * from Tbl_Rain", CN)("RainDate"), [Is].EqualTo(New Date(2024, 6, 24)))
    End Sub

    <Test>
    Public Sub TableExistsAndFieldExistsSeeTheSchema()
        Assert.That(cDB.TableExists(CN, "tbl_adangal"), [Is].True)
        Assert.That(cDB.TableExists(CN, "Tbl_Missing"), [Is].False)
        Assert.That(cDB.FieldExists(CN, "Tbl_Adangal", "SF_No"), [Is].True)
        Assert.That(cDB.FieldExists(CN, "Tbl_Adangal", "RepGrp"), [Is].False)
    End Sub

    <Test>
    Public Sub CreateProcSavesAQueryThatCanBeReadAndReplaced()
        cDB.UpdateDB("Insert into Tbl_Adangal (SF_No, PattaNo, Ext) Values ('7/B', NULL, 1.5)", CN)
        cDB.CreateProc("QryTest", "Select SF_No from Tbl_Adangal", CN)
        ' This second CreateProc under the same name replaces the first. For SF_No '7/B' it should
        ' give S = '7/B!', P = 'none' because PattaNo is NULL, E2 = 1.5 * 2 = 3, and E3, which
        ' reuses the alias E2, = 3 + 1 = 4.0.
        cDB.CreateProc("QryTest", "Select SF_No & '!' AS S, IIF(IsNull(PattaNo), 'none', PattaNo) AS P, Ext * 2 AS E2, E2 + 1 AS E3 from Tbl_Adangal Where SF_No = '7/B';", CN)
        Assert.That(cDB.TableExists(CN, "QryTest"), [Is].True)
        Dim r = cDB.GetRowValueAt("Select * from QryTest", CN)
        Assert.That({r("S"), r("P"), r("E3")}, [Is].EqualTo({"7/B!", "none", 4.0}))
    End Sub

    <Test>
    Public Sub CrosstabHasAColumnPerPivotValue()
        For Each v In {"('T1', 1, 1.5)", "('T1', 2, 0.5)", "('T2', 1, 2.0)"}
            cDB.UpdateDB("Insert into Tbl_Adangal_CropNew (SF_No, Bogam, CropExt) Values " & v, CN)
        Next
        cDB.CreateProc("QryTestCross", "TRANSFORM Sum(C.CropExt) AS SumOfExt SELECT C.SF_No, Sum(C.CropExt) AS [Total] FROM Tbl_Adangal_CropNew AS C WHERE C.SF_No IN ('T1','T2') GROUP BY C.SF_No PIVOT C.Bogam;", CN)
        Assert.That(cDB.FieldExists_SQL(CN, "Select * from QryTestCross", "2"), [Is].True)
        Dim dt = cDB.FillData("Select * from QryTestCross Order by SF_No", CN)
        ' T1 has Bogam 1 (1.5) and Bogam 2 (0.5), so its Total is 2.0; T2 has only Bogam 1, so its
        ' cell under column "2" is DBNull.
        Assert.That({dt.Rows(0)("Total"), dt.Rows(0)("1"), dt.Rows(0)("2"), dt.Rows(1)("2")}, [Is].EqualTo({2.0, 1.5, 0.5, DBNull.Value}))
        ' As in Jet, a pivot value that turns up later gets its column.
        cDB.UpdateDB("Insert into Tbl_Adangal_CropNew (SF_No, Bogam, CropExt) Values ('T2', 3, 1.0)", CN)
        Assert.That(cDB.FieldExists(CN, "QryTestCross", "3"), [Is].True)
    End Sub

    <Test>
    Public Sub SelectIntoMakesATypedCopy()
        Assert.That(cDB.ExecuteQuery("Select * Into Tbl_Copy from Tbl_Adangal", CN), [Is].True)
        Assert.That(cDB.RecordCount("Select * from Tbl_Copy", CN), [Is].EqualTo(cDB.RecordCount("Select * from Tbl_Adangal", CN)))
        Assert.That(cDB.FillData("Select Manual_Entry from Tbl_Copy", CN).Columns(0).DataType, [Is].EqualTo(GetType(Boolean)))
    End Sub

    <Test>
    Public Sub UpdateDBPassesOverWhatIsThereOrMissing()
        Dim msgs = Answer(Sub()
                              ' The third argument lets errors pass. Bogam already exists, so the
                              ' whole Alter fails and NewCol is not added either, and dropping a
                              ' missing table raises no message.
                              cDB.UpdateDB("Alter Table Tbl_Adangal Add Column Bogam Byte, NewCol Byte", CN, True)
                              cDB.UpdateDB("Drop Table Tbl_Missing", CN, True)
                          End Sub)
        Assert.That(msgs, [Is].Empty)
        Assert.That(cDB.FieldExists(CN, "Tbl_Adangal", "NewCol"), [Is].False)
    End Sub

End Class
