' Rebuilds the Tbl_10Part2 patta summary from manually entered land rows and derives numeric patta
' keys. Update_10Part2_Live copies manual Tbl_Adangal rows into OnlineData and fills in owner
' names from tbl_Patta. It then recreates Tbl_10Part2 from QryOnline_10Part2 with extents, values
' and rounded totals, and removes the copied rows again at the end. Update_Patta applies the same
' numeric-key derivation to Tbl_Patta, and MultiPatta sets PattaType from QryPattaMulti counts.
' Option Compare Text makes this file's VB string comparisons case-insensitive.
Option Compare Text

Imports System.Text.RegularExpressions

Partial Module modGen

    Public Sub Update_10Part2_Live()
        Dim S1 As String = ""
        Dim DTr As DataTable
        Dim blnNan As Boolean = False
        Dim blnPun As Boolean = False

        ' Clearing earlier copies of the manual survey numbers first stops a rerun from inserting
        ' duplicates.
        S1 = "Delete from OnlineData Where E_SF_No IN (Select SF_No from tbl_Adangal where LType <= 2 and MANUAL_ENTRY = TRUE ) "

        cDB.UpdateDB(S1, CN, True)

        S1 = "Insert into OnlineData Select SFNo As E_SFNo, SubDiv As E_SubDiv, SF_No As E_SF_No, Ext As E_Ext, Theervai As E_Theervai, LType As E_LType, PattaNo as E_PattaNo, LClass as E_Class, SrcID as E_Src " &
            "from Tbl_Adangal Where LType <= 2 and Manual_Entry = TRUE "

        cDB.UpdateDB(S1, CN, True)

        ' The insert above supplies no E_LandType, so the copied rows match here and are deleted
        ' again at the end of the routine. Appending '' turns Null into an empty string, so Null
        ' and blank are treated alike.
        S1 = "Update OnlineData A Inner Join tbl_Patta B on A.E_PattaNo = B.PattaNo SET A.E_PattaName =  B.OwnerName " &
                "Where A.E_LandType & '' = '' "

        cDB.UpdateDB(S1, CN, True)

        ' The SELECT ... INTO below creates Tbl_10Part2 afresh, so the old table must be dropped
        ' first.
        S1 = "Drop Table Tbl_10Part2"
        cDB.UpdateDB(S1, CN, True)


        S1 = "Select E_PattaNo as PattaNo, 0 as Patta_No, E_PattaName as OwnerName, "

        ' The query may lack column "2" or column "1", so each is checked and replaced with zeros
        ' if absent. [2] is valued at 12 per unit of extent and [1] at 5; for example, a [2]
        ' extent of 1.5 gives 18.
        If cDB.FieldExists(CN, "QryOnline_10Part2", "2") = True Then
            S1 = S1 & " [2] as NanchaiExt, ([2] * 12) as NanchaiValue, "
            blnNan = True
        Else
            S1 = S1 & " 0 as NanchaiExt, 0 as NanchaiValue, "
        End If

        If cDB.FieldExists(CN, "QryOnline_10Part2", "1") = True Then
            S1 = S1 & " [1] as PunchaiExt, ([1] * 5) as PunchaiValue, "
            blnPun = True
        Else
            S1 = S1 & " 0 as PunchaiExt, 0 as PunchaiValue, "
        End If

        If blnNan = True And blnPun = True Then
            S1 = S1 & " ([1] + [2]) as TotalExt, (([2] * 12) + ([1] * 5)) as TotalValue, "
        Else
            If blnNan = False And blnPun = False Then
                S1 = S1 & " 0 as TotalExt, 0 as TotalValue, "
            Else
                If blnNan = True Then
                    S1 = S1 & " [2] as TotalExt, ([2] * 12) as TotalValue, "
                End If

                If blnPun = True Then
                    S1 = S1 & " [1] as TotalExt, ([1] * 5) as TotalValue, "
                End If
            End If
        End If

        ' Rows with a Null or blank E_PattaNo are excluded, and Roundedd starts at 0.
        S1 = S1 & " 0 as Roundedd into Tbl_10Part2 " &
                "from QryOnline_10Part2 Where E_PattaNo & '' <> '' "

        cDB.ExecuteQuery(S1, CN)

        S1 = "Update Tbl_10Part2 Set NanchaiExt = 0 Where NanchaiExt IS NULL"
        cDB.ExecuteQuery(S1, CN)

        S1 = "Update Tbl_10Part2 Set PunchaiExt = 0 Where PunchaiExt IS NULL"
        cDB.ExecuteQuery(S1, CN)

        S1 = "Update Tbl_10Part2 Set TotalExt = 0 Where TotalExt IS NULL"
        cDB.ExecuteQuery(S1, CN)

        S1 = "Update Tbl_10Part2 Set NanchaiValue = 0 Where NanchaiValue IS NULL"
        cDB.ExecuteQuery(S1, CN)

        S1 = "Update Tbl_10Part2 Set PunchaiValue = 0 Where PunchaiValue IS NULL"
        cDB.ExecuteQuery(S1, CN)

        S1 = "Update Tbl_10Part2 Set TotalValue = 0 Where TotalValue IS NULL"
        cDB.ExecuteQuery(S1, CN)

        S1 = "Update Tbl_10Part2 Set TotalExt = (NanchaiExt + PunchaiExt), TotalValue = (NanchaiValue + PunchaiValue) "
        cDB.ExecuteQuery(S1, CN)

        S1 = "Update Tbl_10Part2 Set TotalValue = Round(TotalValue,2) "
        cDB.ExecuteQuery(S1, CN)

        ' Together with the next update, this rounds TotalValue up to a whole number: 18.00 stays
        ' 18, while 23.25 becomes 24.
        S1 = "Update Tbl_10Part2 Set Roundedd = Int(TotalValue) Where TotalValue - Int(TotalValue) = 0 "
        cDB.ExecuteQuery(S1, CN)

        S1 = "Update Tbl_10Part2 Set Roundedd = Int(TotalValue) + 1 Where TotalValue - Int(TotalValue) > 0 "
        cDB.ExecuteQuery(S1, CN)

        ' Val reads only leading digits, so "12A" gives 12 but "A12" gives 0. Keys that come out
        ' as 0 are retried in the loop below.
        S1 = "Update Tbl_10Part2 Set Patta_No = Val(PattaNo) "
        cDB.ExecuteQuery(S1, CN)


        S1 = "Select Distinct PattaNo from Tbl_10Part2 Where Patta_No = 0 And PattaNo & '' <> '' "
        DTr = cDB.FillData(S1, CN, True)

        If DTr.Rows.Count > 0 Then
            Dim S2 As String = ""
            Dim S3 As String = ""
            Dim intPat As Integer = 0

            For intRow As Integer = 0 To DTr.Rows.Count - 1
                S2 = cGen.TrimQ(DTr.Rows(intRow)("PattaNo"), False, True)
                ' Non-alphanumeric characters become spaces before OnlyInteger extracts the
                ' integer.
                S3 = Regex.Replace(S2, "[^a-zA-Z0-9]", " ")

                intPat = cGen.OnlyInteger(S3)

                S1 = "Update Tbl_10Part2 Set Patta_No = " & intPat & " Where PattaNo = '" & S2 & "' "

                cDB.ExecuteQuery(S1, CN)
            Next
        End If

        DTr = Nothing
        S1 = "Delete from OnlineData where E_LandType & '' = '' "
        cDB.ExecuteQuery(S1, CN)
    End Sub

    Private Sub MultiPatta()

        Dim S1 As String = "SELECT Tbl_Patta.PattaNo, Tbl_Patta.Patta_No, QryPattaMulti.Multi " &
                 "FROM QryPattaMulti INNER JOIN Tbl_Patta ON QryPattaMulti.PattaNo = Tbl_Patta.PattaNo " &
                 "WHERE Tbl_Patta.PattaType <= 0 and Tbl_Patta.Patta_No > 0 Order by Tbl_Patta.Patta_No "
        Dim DTr As DataTable = Nothing

        DTr = cDB.FillData(S1, CN, True)

        For X = 0 To DTr.Rows.Count - 1
            ' A Multi count above 1 sets type 2, otherwise type 1. Rows with PattaType 9 are never
            ' changed, and the loop stops at the first failed update.
            S1 = "Update Tbl_Patta Set PattaType = " & IIf(DTr.Rows(X)("Multi") > 1, 2, 1) & " Where PattaNo = '" & Replace(DTr.Rows(X)("PattaNo") & "", "'", "''") & "' and PattaType <> 9 "
            If cDB.ExecuteQuery(S1, CN) = False Then
                Exit Sub
            End If
        Next
        DTr = Nothing
    End Sub

    Public Sub FillTables(Optional blnExternal As Boolean = False)

    End Sub

    Private Sub Update_Patta()
        Dim S1 As String = ""
        Dim DTr As DataTable = Nothing

        ' Only keys that are still 0 are recomputed, so values already derived stay as they are.
        S1 = "Update Tbl_Patta Set Patta_No = Val(PattaNo) Where Patta_No = 0 "
        cDB.ExecuteQuery(S1, CN)

        S1 = "Select Distinct PattaNo from Tbl_Patta Where Patta_No = 0 and PattaNo & '' <> '' "
        DTr = cDB.FillData(S1, CN, True)

        If DTr.Rows.Count > 0 Then
            Dim S2 As String = ""
            Dim S3 As String = ""
            Dim intPat As Integer = 0
            For intRow As Integer = 0 To DTr.Rows.Count - 1
                intPat = 0
                S2 = cGen.TrimQ(DTr.Rows(intRow)("PattaNo"), False, True)
                S3 = Regex.Replace(S2, "[^a-zA-Z0-9]", " ")

                ' A patta number with no letters or digits skips OnlyInteger and keeps Patta_No at
                ' 0.
                If Trim(S3) <> "" Then
                    intPat = cGen.OnlyInteger(S3)
                End If

                S1 = "Update Tbl_Patta Set Patta_No = " & intPat & " Where PattaNo = '" & S2 & "' "
                cDB.ExecuteQuery(S1, CN)
            Next
        End If
        DTr = Nothing
    End Sub

End Module
