' Upgrades the database in place: RunPref_1430 issues a long, fixed sequence of Alter Table,
' Create Table, Update and Insert statements through cDB.UpdateDB and cDB.ExecuteQuery, all
' against CN. Most column additions and table creations are issued on every call without checking
' first. A few steps are guarded by TableExists, FieldExists or RecFound, so their one-time data
' changes or seeding happen only when the guard says so. Lookup tables follow two patterns: some
' are seeded only when empty, while others are cleared and refilled on every call. Once the schema
' steps finish, control passes in order to Update_Tables, Create_Queries, FillTables and
' MultiPatta, and a success message appears only when the caller asks for it.
Imports lanbeTra

Partial Module modGen

    ''' <summary>
    ''' Module-level flag that RunPref_1430 only reads, passing its current value to FillTables, so
    ''' any code that sets it must do so before calling RunPref_1430.
    ''' </summary>
    Public blnOnlineRecs As Boolean

    ''' <summary>
    ''' blnMsg defaults to False, and only an explicit True shows the success message at the end, so
    ''' the routine can also be run silently. The busy pointer set just below is restored only after
    ''' the four follow-up routines have returned.
    ''' </summary>
    Sub RunPref_1430(Optional blnMsg As Boolean = False)

        Dim S As String = ""
        MousePointer(1)

        ' Adds VillNo to both Thandal tables where they already exist; on a database without them,
        ' the Create Table statements further down define the tables with VillNo included. The two
        ' Updates that follow give existing rows 0 instead of NULL in the new column.
        S = "Alter Table Tbl_Thandal_Mst Add Column VillNo Byte "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Thandal_Det Add Column VillNo Byte "
        cDB.UpdateDB(S, CN, True)

        S = "Update Tbl_Thandal_Mst Set VillNo = 0 Where VillNo Is NULL "
        cDB.UpdateDB(S, CN, True)

        S = "Update Tbl_Thandal_Det Set VillNo = 0 Where VillNo Is NULL "
        cDB.UpdateDB(S, CN, True)

        ' Alter Column sets the type whatever the column held before, so these statements retype
        ' or resize existing columns rather than adding new ones, and repeating them on later
        ' calls sets the same type again.
        S = "Alter Table Tbl_Adangal Alter Column OrdNo Integer "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_AdangalNew Alter Column OrdNo Integer "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Struct_Det Alter column SF_N Text(15)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column FromMon Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column ResetSrc YesNo"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column FineAmt Integer"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Source Add Column SrcOrd Long"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Source Add Column IncBogam YesNo"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Source Add Column Src_ID Text(5)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column Page_Tot YesNo"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column Blank_Pages_After Byte"
        cDB.UpdateDB(S, CN, True)

        ' Coded fields such as RelType, Purpose, LivingType, BuildType, OwnedBy and ConnType are
        ' Byte columns; the lookup tables created next likewise pair a Byte key starting at 0 with
        ' a Text label.
        S = "Create Table Tbl_NewCert (Cert_ID AutoIncrement, CertID Integer, CertNo Text(15), CertDate DateTime, Petitioner Text(50), RelType Byte, RelName Text(30), Street Text(50), Place Text(30), Purpose Byte, LivingType Byte, HVill Byte, PropVal Long, BuildType Byte, OwnedBy Byte, ConnType Byte, DocNo Text(20), SF_No Text(15)) "
        cDB.UpdateDB(S, CN, True)

        S = "Create Table Tbl_LivingType (LIdx Byte, LName Text(15)) "
        cDB.UpdateDB(S, CN, True)

        ' Seeded only when the query finds no rows, so rows already present, including any edits
        ' to them, are left alone. The same RecFound guard protects each of the next four lookup
        ' tables.
        If cDB.RecFound("Select * From Tbl_LivingType", CN) = False Then
            cDB.ExecuteQuery("Insert into Tbl_LivingType (LIdx,LName) Values(0,'epue;jpukhf')", CN)
            cDB.ExecuteQuery("Insert into Tbl_LivingType (LIdx,LName) Values(1,'jw;BghJ')", CN)
        End If

        S = "Create Table Tbl_EBConn (CIdx Byte, CName Text(15))"
        cDB.UpdateDB(S, CN, True)

        If cDB.RecFound("Select * From Tbl_EBConn", CN) = False Then
            cDB.ExecuteQuery("Insert into Tbl_EBConn (CIdx,CName) Values(0,'epue;jpukhd')", CN)
            cDB.ExecuteQuery("Insert into Tbl_EBConn (CIdx,CName) Values(1,'jw;fhypfkhd')", CN)
        End If

        S = "Create Table Tbl_Purp (PIdx Byte, PName Text(15))"
        cDB.UpdateDB(S, CN, True)

        If cDB.RecFound("Select * From Tbl_Purp", CN) = False Then
            cDB.ExecuteQuery("Insert into Tbl_Purp (PIdx,PName) Values(0,'nUg;gplk;')", CN)
            cDB.ExecuteQuery("Insert into Tbl_Purp (PIdx,PName) Values(1,'tA;fpf;fzf;F')", CN)
            cDB.ExecuteQuery("Insert into Tbl_Purp (PIdx,PName) Values(2,'kpd; nizg;g[')", CN)
            cDB.ExecuteQuery("Insert into Tbl_Purp (PIdx,PName) Values(3,'brhj;J tptuk;')", CN)
        End If

        S = "Create Table Tbl_Owned (OIdx Byte, OName Text(15))"
        cDB.UpdateDB(S, CN, True)

        If cDB.RecFound("Select * From Tbl_Owned", CN) = False Then
            ' Lower-case oIdx and oName still match the OIdx and OName columns because Access SQL
            ' column names are not case-sensitive.
            cDB.ExecuteQuery("Insert into Tbl_Owned (oIdx,oName) Values(0,'gl;lh')", CN)
            cDB.ExecuteQuery("Insert into Tbl_Owned (oIdx,oName) Values(1,'gj;jpuk;')", CN)
            cDB.ExecuteQuery("Insert into Tbl_Owned (oIdx,oName) Values(2,'nurPJ')", CN)
            cDB.ExecuteQuery("Insert into Tbl_Owned (oIdx,oName) Values(3,'mDgtk;')", CN)
        End If

        S = "Create Table Tbl_RelShort (RIdx Byte, RName Text(10))"
        cDB.UpdateDB(S, CN, True)

        If cDB.RecFound("Select * From Tbl_RelShort", CN) = False Then
            cDB.ExecuteQuery("Insert into Tbl_RelShort (RIdx,RName) Values(0,'j/bg')", CN)
            cDB.ExecuteQuery("Insert into Tbl_RelShort (RIdx,RName) Values(1,'f/bg')", CN)
            cDB.ExecuteQuery("Insert into Tbl_RelShort (RIdx,RName) Values(2,'jh/bg')", CN)
            cDB.ExecuteQuery("Insert into Tbl_RelShort (RIdx,RName) Values(3,'gh/bg')", CN)
        End If

        S = "Alter Table Tbl_Pref Add Column Group_Break YesNo"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column Group_Pages Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column Class_Title YesNo"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column From_July YesNo"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column Print_Source YesNo "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Adangal Add Column LinesAfter Int"
        cDB.UpdateDB(S, CN, True)

        ' Y_Crops is an empty marker table. Its absence means the reclassification has not run
        ' yet, and creating it right after the Update keeps the Update from repeating. Between is
        ' inclusive, so CropID 40 and CropID 200 both become Class_ID 3.
        If cDB.TableExists(CN, "Y_Crops") = False Then
            cDB.UpdateDB("Update Tbl_Crop Set Class_ID = 3 Where CropID between  40 and 200", CN, True)
            cDB.UpdateDB("Create Table Y_Crops (ID Byte)", CN, True)
        End If

        ' Same marker pattern with Y_Class. LClass is copied once from Tbl_AdangalNew into each
        ' Tbl_Adangal row that shares its SF_No; rows with no match keep their own LClass.
        If cDB.TableExists(CN, "Y_Class") = False Then
            cDB.UpdateDB("Update Tbl_Adangal A Inner Join Tbl_AdangalNew B on A.SF_No = B.SF_No Set A.LClass = B.LClass ", CN, True)
            cDB.UpdateDB("Create Table Y_Class (ID Byte)", CN, True)
        End If

        ' Runs on every call and after the reclassification above. A crop moved to Class_ID 3
        ' therefore ends with Std_Crops False because 3 > 1, while rows with Class_ID 0 or 1 are
        ' untouched.
        cDB.UpdateDB("Update Tbl_Crop Set Std_Crops = False Where Class_ID > 1", CN, True)

        ' Master and detail are later linked by T_No = TNo, the join used below to back-fill
        ' T_Date.
        S = "Create Table Tbl_Thandal_Mst (TNo Byte, TDate Date, Remitted Bit, Tot_Amt Double, VillNo Byte) "
        cDB.UpdateDB(S, CN, True)

        S = "Create Table Tbl_Thandal_Det (T_No Byte, Patta_BMem_No Text(6), Ben_Name Text(100), Recp_No Text(25), Recp_Date Date, Recp_Amt Double, VillNo Byte) "
        cDB.UpdateDB(S, CN, True)

        ' Unlike the RecFound-seeded tables above, Tbl_Agri, Tbl_PattaType, Tbl_Gender and
        ' Tbl_Castte are emptied and refilled on every call, so edits to their rows are replaced
        ' by the fixed values here. The Inserts name no columns, so values fill the columns in
        ' table order: key first, then label.
        S = "Create Table Tbl_Agri (AIdx Byte, ADesc Text(10))"
        cDB.UpdateDB(S, CN, True)
        cDB.UpdateDB("Delete from Tbl_Agri", CN, True)
        cDB.UpdateDB("Insert into Tbl_Agri Values (0, '-')", CN, True)
        cDB.UpdateDB("Insert into Tbl_Agri Values (1, 'L1')", CN, True)
        cDB.UpdateDB("Insert into Tbl_Agri Values (2, 'L2')", CN, True)
        cDB.UpdateDB("Insert into Tbl_Agri Values (3, 'L3')", CN, True)

        S = "Create Table Tbl_PattaType (PCode Byte, PattaType Text(15))"
        cDB.UpdateDB(S, CN, True)
        cDB.UpdateDB("Delete from Tbl_PattaType", CN, True)
        ' Keys are not contiguous: 0, 1, 2 and then 9. A key therefore cannot be used as a row
        ' position.
        cDB.UpdateDB("Insert into Tbl_PattaType Values (0, '-')", CN, True)
        cDB.UpdateDB("Insert into Tbl_PattaType Values (1, 'jdp')", CN, True)
        cDB.UpdateDB("Insert into Tbl_PattaType Values (2, 'Tl;L')", CN, True)
        cDB.UpdateDB("Insert into Tbl_PattaType Values (9, 'epWtdk;')", CN, True)


        S = "Create Table Tbl_Gender (GCode Byte, GDesc Text(15))"
        cDB.UpdateDB(S, CN, True)
        cDB.UpdateDB("Delete from Tbl_Gender", CN, True)
        ' Unlike the other three refilled tables, Tbl_Gender has no 0 row; its codes are 1, 2, 3
        ' and 9 only.
        cDB.UpdateDB("Insert into Tbl_Gender Values (1, 'Mz;')", CN, True)
        cDB.UpdateDB("Insert into Tbl_Gender Values (2, 'bgz;')", CN, True)
        cDB.UpdateDB("Insert into Tbl_Gender Values (3, 'jpUeA;if')", CN, True)
        cDB.UpdateDB("Insert into Tbl_Gender Values (9, 'epWtdk;')", CN, True)

        cDB.UpdateDB("Create Table Tbl_Castte (CIdx Byte, Castte Text(15))", CN, True)
        cDB.UpdateDB("Delete from Tbl_Castte", CN, True)
        cDB.UpdateDB("Insert Into Tbl_Castte Values (0, '-')", CN, True)
        cDB.UpdateDB("Insert Into Tbl_Castte Values (1, 'jh.t')", CN, True)
        cDB.UpdateDB("Insert Into Tbl_Castte Values (2, 'jh.g')", CN, True)
        cDB.UpdateDB("Insert Into Tbl_Castte Values (3, 'kw;wtu;')", CN, True)
        cDB.UpdateDB("Insert Into Tbl_Castte Values (9, 'epWtdk;')", CN, True)

        ' A newly created table is filled on the same call. Its extent ranges are rewritten on
        ' every call.
        If cDB.TableExists(CN, "Tbl_SubRoutine") = False Then
            cDB.UpdateDB("Create Table Tbl_SubRoutine (Idx Byte, FromVal Double, ToVal Double)", CN, True)
        End If
        If cDB.TableExists(CN, "Tbl_SubRoutine") Then
            cDB.UpdateDB("Delete From Tbl_SubRoutine", CN, True)
            ' The ranges overlap. For example, 0.75 lies within Idx 2 (0.50 to 0.999), Idx 3 (0.00
            ' to 0.999) and Idx 16 (0.00 to 1000.0). 1000.0 closes the three open-ended ranges 14,
            ' 15 and 16. Upper bounds end in .499 or .999, so neighbours such as Idx 1 and Idx 2
            ' share no edge value.
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (1, 0.00, 0.499)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (2, 0.50, 0.999)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (3, 0.00, 0.999)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (4, 1.00, 1.999)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (5, 1.00, 1.999)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (6, 2.00, 2.999)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (7, 3.00, 3.999)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (8, 2.00, 3.999)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (9, 4.00, 4.999)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (10, 5.00, 7.499)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (11, 7.50, 9.999)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (12, 4.00, 9.999)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (13, 10.00, 19.999)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (14, 20.00, 1000.0)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (15, 10.00, 1000.0)", CN, True)
            cDB.UpdateDB("Insert Into Tbl_SubRoutine Values (16, 0.00, 1000.0)", CN, True)
        End If

        ' Adds all eleven columns in one statement. The next Update sets Porom_Combine to 0 where
        ' it is NULL, so existing Tbl_Pref rows get a defined value.
        S = "Alter Table Tbl_Pref Add Column N1 Text(5), N2 Text(5), N3 Text(5), N4 Text(5), N5 Text(5), P1 Text(5), P2 Text(5), P3 Text(5), P4 Text(5), P5 Text(5), Porom_Combine Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Update Tbl_Pref Set Porom_Combine = 0 Where Porom_Combine IS NULL"
        cDB.UpdateDB(S, CN, True)

        S = "Create Table Tbl_Abs_10Part2 (OrdNo Byte, Particulars Text(15), Theervai Double, Fine Double, Total Double, Rounded Integer) "
        cDB.UpdateDB(S, CN, True)

        S = "Create Table Tbl_Abstract (OrdNo Integer, ClassDesc Text(30), ClassExt Double, ClassValue Double, Bogam1 Double, Bogam2 Double, Tharisu Double) "
        cDB.UpdateDB(S, CN, True)

        ' OnlineData and OnlineChitta use E_ and C_ prefixed columns. Later statements widen
        ' E_PattaName and E_Poromboke and add E_Source, E_Src and an AutoIncrement IDX to
        ' OnlineData.
        S = "Create Table OnlineData (E_SFNo Text(15),E_SubDiv Text(15), E_SF_No Text(20), E_LandType Text(50), E_SoilType Text(20), E_SoilQuality Text(10), E_SoilTheervai Text(10), E_Poromboke Text(50), E_PattaNo Text(20), E_PattaName Text(100), E_Ext Double, E_Theervai Double, E_OrdNo Integer, E_LType Byte, E_Class Byte) "
        cDB.UpdateDB(S, CN, True)

        S = "Create Table OnlineChitta (C_PattaNo Text(5), C_OrdNo Integer, C_RelationName Text(250), C_OwnerName Text(250), C_RelCode Byte," & vbTab & "C_GenCode Byte) "
        cDB.UpdateDB(S, CN, True)

        S = "Create Table Tbl_BMemo_Mst (GrpNo Byte, FileNo Text(25), FieldIdx Byte, NumFrom Text(10), NumTo Text(10)) "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Crop Add Column CropMonths Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Rel Add Column Chitta Bit"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Rel Add Column RelUni Text(30) "
        cDB.UpdateDB(S, CN, True)

        ' Adds five columns at once. RelationName is declared Text(250) here and is also set to
        ' Text(250) further down, which covers tables where the column already existed.
        S = "Alter Table Tbl_PattaNames Add Column Patta_No Integer, RelCode Byte, RelationName Text(250), GenCode Byte, CasteCode Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Patta Add Column AgriCode Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Patta Add Column PattaType Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Adangal Add Column AgriCensus YesNo"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_PattaNames Add Column VillCode Integer"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Patta Add Column PM_Scheme Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_PattaNew Add Column PM_Scheme Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_PattaNames Add Column PM_Schemes Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column LR_Amt Double"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column TwoC Double"
        cDB.UpdateDB(S, CN, True)

        ' Guarded by FieldExists, so the back-fill runs only on the call that adds T_Date, and
        ' later calls never overwrite detail dates from the master. Each detail row takes TDate
        ' from the master row whose TNo equals its T_No; rows with no matching master keep T_Date
        ' NULL.
        If cDB.FieldExists(CN, "Tbl_Thandal_Det", "T_Date") = False Then
            S = "Alter Table Tbl_Thandal_Det Add Column T_Date Date "
            cDB.UpdateDB(S, CN, True)

            S = "Update Tbl_Thandal_Det A Inner Join Tbl_Thandal_Mst B On A.T_No = B.TNo Set A.T_Date = B.TDate "
            cDB.UpdateDB(S, CN, True)
        End If

        S = "Alter Table Tbl_Thandal_Det Add Column OrdNo Byte "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column BMA_Seq Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Rain Add Column Remarks Text(30), RainDesc Text(250) "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Thandal_Det Add Column Bill_Amt Double"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Enc_Det Add Column Sl_No Integer"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_LType Add Column SeqNo Byte"
        cDB.UpdateDB(S, CN, True)

        If cDB.TableExists(CN, "Tbl_Irr") = False Then
            S = "Create Table Tbl_Irr (IrrID Byte, IrrName Text(10), IrrDesc Text(30)) "
            cDB.UpdateDB(S, CN, True)
        End If

        ' Insert-or-update for IrrID 0. A missing row is inserted with both name and description,
        ' while an existing row has only IrrDesc replaced, so its IrrName survives. IrrID 1 below
        ' follows the same pattern.
        If cDB.RecFound("Select * from Tbl_Irr Where IrrId = 0", CN) = False Then
            S = "Insert Into Tbl_Irr Values (0,'kh','ePu; gha;r;rg;glhjJ') "
        Else
            S = "Update Tbl_Irr Set IrrDesc = 'ePu; gha;r;rg;glhjJ' Where IrrID = 0 "
        End If

        cDB.UpdateDB(S, CN, True)

        If cDB.RecFound("Select * from Tbl_Irr Where IrrId = 1", CN) = False Then
            S = "Insert Into Tbl_Irr Values (1,'fp','ePu; gha;r;rg;gl;lJ') "
        Else
            S = "Update Tbl_Irr Set IrrDesc = 'ePu; gha;r;rg;gl;lJ' Where IrrID = 1 "
        End If

        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Adangal_CropNew Add Column CultMon Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Mon Add Column Crops Text(60)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Crop Add Column CropOrd Byte "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Adangal_CropNew Add Column SrcIdx Byte "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Adangal Add Column VillNo Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Vill Add Column VillNo Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column Porom_Names YesNo"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column Porom_Crops YesNo"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column Porom_Struct YesNo"
        cDB.UpdateDB(S, CN, True)

        ' From here, a run of Alter Column statements widens name and text columns, most of them
        ' to Text(250), on every call.
        S = "Alter Table Tbl_Source Alter Column SourceName Text(250)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column RI_Rem_Punchai YesNo, RI_Rem_Nanchai YesNo, RI_Rem_Porom YesNo"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_PattaNames Alter Column OwnerName Text(250)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_PattaNames Alter Column RelationName Text(250)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Patta Alter Column OwnerName Text(250) "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Patta Alter Column RelationName Text(250)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Enc_Det Alter Column EncName Text(250)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Adangal Alter Column OName Text(250)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table OnlineData Alter Column E_PattaName Text(250) "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Class Alter Column ClassName Text(100) "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table OnlineData Alter Column E_Poromboke Text(100)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table OnlineData Add Column E_Source Text(5)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table ONLINEDATA Add Column E_Src Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Class Add Column Class_Uni Byte "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Class Add Column ClassName_Uni Text(100)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Adangal Add Column RemUni Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Patta Add Column PattaUni Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_PattaNames Add Column Patta_Uni Byte"
        cDB.UpdateDB(S, CN, True)

        ' SFNo and SF_No are separate columns in Tbl_Adangal, sized 10 and 20.
        S = "Alter Table Tbl_Adangal Alter Column SFNo Text(10)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Adangal Alter Column SF_No Text(20)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Vill Add Column LicenseCode Text(250) "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Vill Add Column VillageE Text(50)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Vill Add Column TalukE Text(30)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Vill Add Column DistrictE Text(30) "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Vill Add Column LicenseFrom Date "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Vill Add Column LicenseTo Date "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Vill Add Column LicenseExpired Bit"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Vill Add Column OpenCount Long"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Enc_Det Add Column EncName_Uni Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Mon Add Column Yr Integer"
        cDB.UpdateDB(S, CN, True)

        ' Declared Not NULL, unlike the other Tbl_Pref columns added in this routine.
        S = "Alter Table Tbl_Pref Add Column SingleAdangal BIT Not NULL"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column Con_PageNo Integer NOT NULL"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column Adangal_Nos Byte, Last_SFNo Integer"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column N_Adangal_Nos Byte, N_Last_SFNo Integer"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Adangal Alter Column SubDiv Text(10)"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Enc_Det Add Column BMemo_No Integer, Grp_No Integer "
        cDB.UpdateDB(S, CN, True)

        ' Sets Integer on BMemo_No after the Add, so the column is Integer even where it existed
        ' before the Add above.
        S = "Alter Table Tbl_Enc_Det Alter Column BMemo_No Integer"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Pref Add Column BMA_From Integer, BMP_From Integer"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Adangal_CropNew Add Column SF_Code Text(20) "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Struct_Det Add Column SF_Code Text(20) "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Enc_Det Add Column SF_Cod Text(20) "
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Adangal_CropNew Add Column Grp_No Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table Tbl_Struct_Det Add Column Grp_No Byte"
        cDB.UpdateDB(S, CN, True)

        S = "Alter Table OnlineData Add Column IDX AutoIncrement"
        cDB.UpdateDB(S, CN, True)

        ' Tbl_SubDet is built by SELECT INTO from the join of Tbl_Patta and Tbl_Adangal on
        ' PattaNo, keeping only rows with Patta_No > 0 and setting every row's S_MemNo to 1. An
        ' existing table with rows is kept as is. An existing empty table is first dropped,
        ' because SELECT INTO needs a target that does not exist.
        If cDB.TableExists(CN, "Tbl_SubDet") = False Then
            S = "SELECT 1 as S_MemNo, Tbl_Patta.PattaNo AS S_PattaNo, Tbl_Patta.Patta_No AS S_Patta_No, Tbl_Adangal.SF_No AS S_SF_No, Tbl_Adangal.Ext AS S_Ext, Tbl_Adangal.G_No as S_G_No InTo Tbl_SubDet  FROM Tbl_Patta INNER JOIN Tbl_Adangal ON Tbl_Patta.PattaNo = Tbl_Adangal.PattaNo WHERE Tbl_Patta.Patta_No > 0 "
            cDB.UpdateDB(S, CN, True)
        Else
            If cDB.RecFound("Select * from Tbl_SubDet", CN) = False Then
                cDB.UpdateDB("Drop Table Tbl_SubDet", CN, True)
                S = "SELECT 1 as S_MemNo, Tbl_Patta.PattaNo AS S_PattaNo, Tbl_Patta.Patta_No AS S_Patta_No, Tbl_Adangal.SF_No AS S_SF_No, Tbl_Adangal.Ext AS S_Ext, Tbl_Adangal.G_No as S_G_No InTo Tbl_SubDet  FROM Tbl_Patta INNER JOIN Tbl_Adangal ON Tbl_Patta.PattaNo = Tbl_Adangal.PattaNo WHERE Tbl_Patta.Patta_No > 0 "
                cDB.UpdateDB(S, CN, True)
            End If
        End If

        ' SELECT INTO with Patta_No = -99 copies Tbl_Patta's column layout into Tbl_PattaNew,
        ' along with only those rows whose Patta_No is -99.
        S = "SELECT * Into Tbl_PattaNew FROM Tbl_Patta Where Patta_No = -99"
        cDB.UpdateDB(S, CN, True)

        ' These four routines run only after every schema step above, so they see the added
        ' columns and tables. FillTables receives blnOnlineRecs as it stands at this point.
        Update_Tables()
        Create_Queries()
        FillTables(blnOnlineRecs)
        MultiPatta()
        ' The pointer is restored before the optional message, so the dialog appears with the
        ' normal pointer.
        MousePointer(0)

        If blnMsg = True Then
            Msg("Preference Updated Successfully !", False, "", True)
        End If

    End Sub

End Module
