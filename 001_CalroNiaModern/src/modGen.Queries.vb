' Defines the program's saved Access queries. Each step builds a SQL string and passes it to
' cDB.CreateProc with a name and the shared connection CN. Later SQL uses those names as if they
' were tables, so joins, totals and TRANSFORM/PIVOT crosstabs stack on the Tbl_ and Online tables.
' Create_AdangalQuery runs before the first query and Update_Final runs after the last. Two
' queries depend on state at build time: QryThandal holds the current VillNo as a literal, and
' Qry_AdangalView_Bogam picks its Bogam columns by probing a crosstab saved a few steps earlier.
' Both stay as built until Create_Queries runs again.
Imports System.Data.OleDb
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports DevComponents.DotNetBar
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports GemBox
Imports GemBox.Spreadsheet


Partial Module modGen

    ''' <summary>
    ''' Saves every named query in a fixed sequence. Where one query saved here reads another query
    ''' saved here, the one it reads is saved earlier. All CreateProc calls share the same
    ''' connection CN.
    ''' </summary>
    Private Sub Create_Queries()
        Dim sSQL As String = ""
        ' Runs before any query below is saved. Jet names ignore case, so qryAdangal and
        ' QryAdangal in the SQL below name the same object.
        Create_AdangalQuery()

        ' VillNo is joined into the text as a literal, so the saved query keeps the village number
        ' current at build time. VillNo 12 yields "... OR Tbl_Thandal_Det.VillNo = 12", and detail
        ' rows with VillNo 0 pass for every village. After VillNo changes, Create_Queries must run
        ' again before QryThandal, Qry14_Patta and Qry14_BMemo see the new value.
        sSQL = "SELECT Tbl_Thandal_Mst.TDate, Tbl_Thandal_Det.* " &
                "FROM Tbl_Thandal_Mst INNER JOIN Tbl_Thandal_Det ON Tbl_Thandal_Mst.TNo = Tbl_Thandal_Det.T_No " &
                "Where Tbl_Thandal_Det.VillNo = 0 OR Tbl_Thandal_Det.VillNo = " & VillNo
        cDB.CreateProc("QryThandal", sSQL, CN)

        ' Joins land type number and name as LName, so LIdx 2 with LTName 'abc' gives '2.abc'.
        ' E_LandType & '' turns Null into an empty string, so the WHERE drops Null and empty
        ' E_LandType alike. Val reads the leading number of E_SFNo: '12A' gives GNo 12, while SFNo
        ' keeps the text. The INNER JOIN drops rows whose E_LType has no Tbl_LType match.
        sSQL = "SELECT OnlineData.E_SeqNo, OnlineData.Idx AS G_No, Tbl_LType.LIdx & '.' & Tbl_LType.LTName AS LName, " &
               "OnlineData.E_LType AS LType, Val(OnlineData.E_SFNo) AS GNo, OnlineData.E_SFNo AS SFNo, " &
                "OnlineData.E_SubDiv AS SubDiv, OnlineData.E_SF_No AS SF_No, OnlineData.E_Ext AS Ext, " &
                "OnlineData.E_Theervai AS Theervai, OnlineData.E_SoilType AS SoilType, OnlineData.E_SoilQuality AS SoilQuality,  " &
                "OnlineData.E_SoilTheervai AS SoilTheervai, OnlineData.E_PattaNo AS PattaNo, " &
                "OnlineData.E_PattaName AS OwnerName, OnlineData.E_Poromboke AS PorombokeDesc  " &
                "FROM OnlineData INNER JOIN Tbl_LType ON OnlineData.E_LType = Tbl_LType.Lidx " &
                "WHERE OnlineData.E_LandType & '' <> '' ORDER BY OnlineData.Idx ;"
        cDB.CreateProc("QryAReg", sSQL, CN)

        ' Same shape as QryAReg but over OnlineDataN. QryChittaExtN totals its Ext per patta, as
        ' QryChittaExt does with QryAReg.
        sSQL = "SELECT OnlineDataN.E_SeqNo, OnlineDataN.Idx AS G_No, Tbl_LType.LIdx & '.' & Tbl_LType.LTName AS LName, " &
               "OnlineDataN.E_LType AS LType, Val(OnlineDataN.E_SFNo) AS GNo, OnlineDataN.E_SFNo AS SFNo, " &
                "OnlineDataN.E_SubDiv AS SubDiv, OnlineDataN.E_SF_No AS SF_No, OnlineDataN.E_Ext AS Ext, " &
                "OnlineDataN.E_Theervai AS Theervai, OnlineDataN.E_SoilType AS SoilType, OnlineDataN.E_SoilQuality AS SoilQuality,  " &
                "OnlineDataN.E_SoilTheervai AS SoilTheervai, OnlineDataN.E_PattaNo AS PattaNo, " &
                "OnlineDataN.E_PattaName AS OwnerName, OnlineDataN.E_Poromboke AS PorombokeDesc  " &
                "FROM OnlineDataN INNER JOIN Tbl_LType ON OnlineDataN.E_LType = Tbl_LType.Lidx " &
                "WHERE OnlineDataN.E_LandType & '' <> '' ORDER BY OnlineDataN.Idx ;"
        cDB.CreateProc("QryARegN", sSQL, CN)

        ' Every join except the one to Tbl_HVill is LEFT. A certificate row therefore survives
        ' missing building type, purpose, living type, owner or connection lookups, with those
        ' columns Null. It is dropped when its HVill has no Tbl_HVill row. Jet needs each join
        ' nested in its own parentheses, hence the six opening brackets.
        sSQL = "SELECT Tbl_NewCert.*, Tbl_HVill.HName, Tbl_LivingType.LName, Tbl_Purp.PName, Tbl_BuildType.BName, " &
                "Tbl_EBConn.CName, QryAdangal.LTName, QryAdangal.LType, Tbl_Owned.OName  " &
                "FROM ((((((Tbl_NewCert LEFT JOIN QryAdangal ON Tbl_NewCert.SF_No = QryAdangal.SF_No) " &
                "INNER JOIN Tbl_HVill ON Tbl_NewCert.HVill = Tbl_HVill.HIdx) LEFT JOIN Tbl_BuildType ON Tbl_NewCert.BuildType = Tbl_BuildType.BIdx) " &
                "LEFT JOIN Tbl_Purp ON Tbl_NewCert.Purpose = Tbl_Purp.PIdx) " &
                "LEFT JOIN Tbl_LivingType ON Tbl_NewCert.LivingType = Tbl_LivingType.LIdx) " &
                "LEFT JOIN Tbl_Owned ON Tbl_NewCert.OwnedBy = Tbl_Owned.OIdx) " &
                "LEFT JOIN Tbl_EBConn ON Tbl_NewCert.ConnType = Tbl_EBConn.CIdx " &
                "ORDER BY Tbl_NewCert.Cert_ID ; "
        cDB.CreateProc("qryCertNew", sSQL, CN)

        ' Class and source appear as 'n.name', or as an empty string when the id is 0; Class_ID 3
        ' with ClassName 'abc' gives '3.abc'. Only rows with G_No above 0 are kept.
        ' Qry_AdangalView and Qry_AdangalView_Bogam take every column of this query and add crop
        ' totals.
        sSQL = "SELECT qryAdangal.G_No, qryAdangal.LType & '.' & qryAdangal.LTName as LName, " &
                "IIF(qryAdangal.Class_ID = 0,'', qryAdangal.Class_ID & '.' & qryAdangal.ClassName) as CName, " &
                "IIF(qryAdangal.Source_ID = 0, '', qryAdangal.Source_ID & '.' & qryAdangal.SourceName) as SName, " &
                "qryAdangal.Bogam, qryAdangal.SF_No, qryAdangal.Ext, qryAdangal.Theervai, qryAdangal.PattaNo, " &
                "qryAdangal.OwnerName, qryAdangal.WaterRes, qryAdangal.Remarks, qryAdangal.OrdNo " &
                "FROM qryAdangal WHERE qryAdangal.G_No > 0 ORDER BY qryAdangal.G_No, qryAdangal.OrdNo;"
        cDB.CreateProc("Qry_AAdangal", sSQL, CN)


        ' Keeps LType and LTName as separate columns. Qry_1A joins crop rows to this query by
        ' SF_No, so a survey number with G_No of 0 or less never reaches Qry_1A.
        sSQL = "SELECT qryAdangal.G_No, qryAdangal.LType, qryAdangal.LTName, " &
                "qryAdangal.ClassName, qryAdangal.SourceName, " &
                "qryAdangal.SF_No, qryAdangal.Ext, qryAdangal.Theervai, qryAdangal.PattaNo, qryAdangal.OwnerName, qryAdangal.WaterRes, qryAdangal.Remarks, qryAdangal.OrdNo   " &
                "FROM qryAdangal " &
                "WHERE(((qryAdangal.G_No) > 0)) " &
                "ORDER BY qryAdangal.G_No, qryAdangal.OrdNo; "
        cDB.CreateProc("Qry_Adangal", sSQL, CN)

        ' Gives one row per survey number with its total crop extent. Rows with CropExt 0,
        ' negative or Null are left out before summing. SF_No is renamed SF_Nos so the join in
        ' Qry_AdangalView does not produce two columns with the same name.
        sSQL = "Select Tbl_Adangal_CropNew.SF_No As SF_Nos, Sum(Tbl_Adangal_CropNew.CropExt) As CropExtt " & _
                " From Tbl_Adangal_CropNew Where (((Tbl_Adangal_CropNew.[CropExt]) > 0)) " & _
                "Group By Tbl_Adangal_CropNew.SF_No;"
        cDB.CreateProc("Qry_Crops_Found", sSQL, CN)

        ' The LEFT JOIN keeps every Qry_AAdangal row. Survey numbers with no positive crop extent
        ' get Null in CropExtt, not 0.
        sSQL = "Select Qry_AAdangal.*, Qry_Crops_Found.CropExtt From Qry_AAdangal LEFT Join Qry_Crops_Found On Qry_AAdangal.SF_No = Qry_Crops_Found.SF_Nos; "
        cDB.CreateProc("Qry_AdangalView", sSQL, CN)

        ' Leaves out crop id 0 and below. Any query that joins crops through Qry_Crop with an
        ' INNER JOIN therefore drops crop rows whose CropIDx is 0 or less.
        sSQL = "Select * from Tbl_Crop Where CropId > 0 Order by CropOrd ASC"
        cDB.CreateProc("Qry_Crop", sSQL, CN)

        ' Starts from Qry_Crop with a LEFT JOIN, so a crop with no Tbl_Adangal_CropNew rows still
        ' gives one row with Null CropMonth and Null CropExtt. The CropID <= 200 test applies to
        ' the crop side, so it removes crops rather than individual crop rows.
        sSQL = "SELECT Qry_Crop.CropOrd, Tbl_Adangal_CropNew.CropMonth, Qry_Crop.CropId, " &
           "Sum(Tbl_Adangal_CropNew.CropExt) AS CropExtt  From Qry_Crop LEFT JOIN Tbl_Adangal_CropNew " &
           "ON Qry_Crop.CropId = Tbl_Adangal_CropNew.CropIDx WHERE Qry_Crop.CropID <=200  " &
           "GROUP BY Qry_Crop.CropOrd, Tbl_Adangal_CropNew.CropMonth, Qry_Crop.CropId; "
        cDB.CreateProc("Qry1A_CropAbs", sSQL, CN)

        ' Qry_1A is the base row set for the Qry_1A_* splits, crosstabs and screen queries below.
        ' Every join is INNER: a crop row is kept only if its SF_No is in Qry_Adangal, its CropIDx
        ' is in Qry_Crop (1 to 200 after the WHERE), its CropMonth matches a Tbl_Mon.Monthh and
        ' its SrcIdx matches a Tbl_Irr.IrrID. Rows with Null RowNo are dropped too. Rows sort by
        ' month index first. Within one Bogam, Std_Crops DESC puts higher Std_Crops values first.
        sSQL = "SELECT Tbl_Mon.MIdx, Tbl_Mon.TamMon & '-' & Tbl_Mon.Yr as MonYr, Tbl_Mon.Monthh, Tbl_Mon.TamMon, " &
          "Qry_Adangal.LType, Qry_Adangal.LTName, Qry_Adangal.PattaNo, Qry_Crop.CropId, Qry_Crop.CropName, " &
          " Tbl_Adangal_CropNew.SF_No, Tbl_Adangal_CropNew.Bogam, Tbl_Adangal_CropNew.CropExt, " &
          "Tbl_Adangal_CropNew.SrcIdx, Qry_Crop.Std_Crops, " &
          " Qry_Adangal.G_No AS GrpNo, Qry_Adangal.OrdNo, Qry_Crop.Class_ID, Tbl_Adangal_CropNew.RowNo, Tbl_Adangal_CropNew.OrdNo as Ord_No, " &
          "Tbl_Adangal_CropNew.CultMon, Qry_Adangal.SourceName, Tbl_Irr.IrrName  " &
          "FROM ((Qry_Adangal INNER JOIN (Tbl_Adangal_CropNew INNER JOIN Qry_Crop ON Tbl_Adangal_CropNew.CropIDx = Qry_Crop.CropId) ON " &
          " Qry_Adangal.SF_No = Tbl_Adangal_CropNew.SF_No) " &
          "INNER JOIN Tbl_Mon ON Tbl_Adangal_CropNew.CropMonth = Tbl_Mon.Monthh) INNER JOIN Tbl_Irr ON Tbl_Adangal_CropNew.SrcIdx = Tbl_Irr.IrrID " &
          "WHERE Qry_Crop.CropID <= 200 and (Tbl_Adangal_CropNew.RowNo Is Not Null)  " &
          "ORDER BY Tbl_Mon.MIdx, Qry_Adangal.LTName, Tbl_Adangal_CropNew.Bogam, Qry_Crop.Std_Crops DESC, Qry_Crop.CropID, Qry_Adangal.G_No, Qry_Adangal.OrdNo ; "
        cDB.CreateProc("Qry_1A", sSQL, CN)

        ' TRANSFORM...PIVOT makes one column per distinct LTName, holding Sum(Ext) for that patta
        ' and survey number. TotalExt and TotalTheervai total across every land type in the row. A
        ' land type with no rows gives no column. PattaNo <> '' also drops Null PattaNo, because a
        ' comparison with Null is never true.
        sSQL = " TRANSFORM Sum(qryAdangal.Ext) AS SumOfExt " & _
                " SELECT qryAdangal.PattaNo, qryAdangal.SF_No, Sum(qryAdangal.Ext) AS TotalExt, Sum(qryAdangal.Theervai) AS TotalTheervai " & _
                " FROM qryAdangal WHERE qryAdangal.PattaNo <> '' AND qryAdangal.LType <= 2 " & _
                "GROUP BY qryAdangal.PattaNo, qryAdangal.SF_No  " & _
                "PIVOT qryAdangal.LTName; "
        cDB.CreateProc("QryAdangal_CrossTab", sSQL, CN)

        ' Rows with Std_Crops 0 are spread into one column per CropName, with CropExtTotal as the
        ' row total. Rows with CropExt 0 are left out, so a crop that has only zero rows produces
        ' no column.
        sSQL = "TRANSFORM Sum(Qry_1A.[CropExt]) AS SumOfCropExt " & _
                " SELECT Qry_1A.[SF_No], Qry_1A.[LTName], Qry_1A.[Monthh], Qry_1A.[SrcIdx], " & _
                "Sum(Qry_1A.[CropExt]) AS CropExtTotal FROM Qry_1A " & _
                " WHERE Qry_1A.Std_Crops = 0 and Qry_1A.CropExt <> 0 GROUP BY Qry_1A.[SF_No], " & _
                "Qry_1A.[LTName], Qry_1A.[Monthh], Qry_1A.[SrcIdx] " & _
                " PIVOT Qry_1A.[CropName]; "
        cDB.CreateProc("Qry_1A_Man_CrossTab", sSQL, CN)

        ' Lists structure lines of encroachments on survey numbers whose LType is 3. The LEFT JOIN
        ' to Tbl_Struct_Det matches on both SlNo and survey number. An encroachment without a
        ' structure therefore still appears, with Null StExt and Null BName. The INNER JOIN to
        ' qryAdangal then drops encroachments whose SF_N has no qryAdangal row.
        sSQL = "SELECT Tbl_Enc_Det.SlNo as EncNo, Tbl_Enc_Det.Sl_No, Tbl_Enc_Det.BMemo_No, qryAdangal.SF_No, Tbl_Struct_Det.SF_Code, " &
               "qryAdangal.ClassName, Tbl_Enc_Det.A_Tharam, Tbl_Enc_Det.A_Theervai, qryAdangal.Ext, Tbl_Enc_Det.EncName, Tbl_Enc_Det.EncName_Uni, " &
               "Tbl_BuildType.BName, Tbl_Struct_Det.St_Ext as StExt " &
               " FROM qryAdangal INNER JOIN ((Tbl_Enc_Det LEFT JOIN Tbl_Struct_Det ON (Tbl_Enc_Det.SlNo = Tbl_Struct_Det.SlNo) " &
               "AND (Tbl_Enc_Det.SF_N = Tbl_Struct_Det.SF_N)) LEFT JOIN Tbl_BuildType ON Tbl_Struct_Det.St_ID = Tbl_BuildType.BIdx) " &
               "ON qryAdangal.SF_No = Tbl_Enc_Det.SF_N " &
               " WHERE qryAdangal.LType = 3 ; "
        cDB.CreateProc("QryBMemo_Struct", sSQL, CN)

        ' Lists crop lines of the same encroachments. The RIGHT JOIN keeps every Tbl_Enc_Det row
        ' and pairs it with crop rows on the same survey number whose RowNo equals its SlNo. With
        ' no such crop row, CropMonth, CropName and CropExt are Null. A crop id missing from
        ' Qry_Crop leaves CropName Null.
        sSQL = "Select Tbl_Enc_Det.SlNo as EncNo, Tbl_Enc_Det.Sl_No, Tbl_Enc_Det.BMemo_No, qryAdangal.SF_No, Tbl_Adangal_CropNew.SF_Code, " &
               "Tbl_Adangal_CropNew.CropMonth, qryAdangal.ClassName, Tbl_Enc_Det.A_Tharam, Tbl_Enc_Det.A_Theervai, qryAdangal.Ext, " &
               "Tbl_Enc_Det.EncName, Tbl_Enc_Det.EncName_Uni, Qry_Crop.CropName, Tbl_Adangal_CropNew.CropExt " &
               " From qryAdangal INNER Join ((Tbl_Adangal_CropNew LEFT Join Qry_Crop On Tbl_Adangal_CropNew.CropIDx = Qry_Crop.CropId) " &
               "RIGHT Join Tbl_Enc_Det On (Tbl_Adangal_CropNew.RowNo = Tbl_Enc_Det.SlNo) And (Tbl_Adangal_CropNew.SF_No = Tbl_Enc_Det.SF_N)) " &
               "On qryAdangal.SF_No = Tbl_Enc_Det.SF_N " &
               " Where qryAdangal.LType = 3 ; "
        cDB.CreateProc("QryBMemo_Crop", sSQL, CN)

        ' 'S' marks structure rows and 'C' marks crop rows. Nulls become 0 because Null + n is
        ' Null and would wipe out the sums built on StExtt + CropExtt. BMemNo reads '0/' & Sl_No,
        ' e.g. 7 gives "0/7". Qry14_BMemo and QryBMemo_14 match it against Patta_BMem_No. UNION
        ' ALL keeps rows that are equal in every column.
        sSQL = "Select 'S' as Code, EncNo, Sl_No, '0/' & Sl_No as BMemNo, BMemo_No, SF_No, SF_Code, 0 as CropMonth, ClassName, Ext, " &
               "A_Tharam, A_Theervai, EncName, EncName_Uni, BName as Encroach, IIF(ISNULL(StExt),0,StExt) as StExtt, 0 as CropExtt from qryBMemo_Struct " &
               " UNION ALL Select 'C' as Code, EncNo, Sl_No, '0/' & Sl_No as BMemNo, BMemo_No, SF_No, SF_Code, CropMonth, ClassName, Ext, " &
               "A_Tharam, A_Theervai, EncName, EncName_Uni, CropName as Encroach, 0 as StExtt, IIF(ISNULL(CropExt),0,CropExt) as CropExtt from qryBMemo_Crop ;"
        cDB.CreateProc("QryBMemo_Det", sSQL, CN)

        ' Gives one row per survey number and encroacher, with the listed descriptive columns. On
        ' any one QryBMemo_Det row, StExtt and CropExtt are never both non-zero. A structure row
        ' of 0.02 and crop rows of 0.03 and 0.05 give Enc_Ext 0.10, provided their descriptive
        ' columns match.
        sSQL = "SELECT SF_No, SF_Code, ClassName, Ext, A_Tharam, A_Theervai, EncName, Sum(StExtt + CropExtt) AS Enc_Ext " &
               " FROM qryBMemo_Det " &
               " GROUP BY SF_No, SF_Code, ClassName, Ext, A_Tharam, A_Theervai, EncName ;"
        cDB.CreateProc("QryBMemo_Mst", sSQL, CN)

        ' The INNER JOIN drops structure rows whose St_ID has no Tbl_Struct entry.
        sSQL = "SELECT Tbl_Struct_Det.*, Tbl_Struct.StName FROM Tbl_Struct_Det INNER JOIN Tbl_Struct ON Tbl_Struct_Det.St_ID = Tbl_Struct.SIdx "
        cDB.CreateProc("QryStruct", sSQL, CN)

        ' Qry_1A_Std, Qry_1A_Man and Qry_1A_Tho split Qry_1A by Class_ID 1, 2 and 3. Rows with any
        ' other Class_ID appear in none of them.
        sSQL = "SELECT * FROM Qry_1A WHERE Class_ID = 1;"
        cDB.CreateProc("Qry_1A_Std", sSQL, CN)

        sSQL = "SELECT * FROM Qry_1A WHERE Class_ID = 2;"
        cDB.CreateProc("Qry_1A_Man", sSQL, CN)

        sSQL = "SELECT * FROM Qry_1A WHERE Class_ID = 3;"
        cDB.CreateProc("Qry_1A_Tho", sSQL, CN)

        ' Totals crop extent per month, crop and source here, and per crop and source over all
        ' months in the next query. Both read Tbl_Adangal_CropNew directly, so rows count whatever
        ' their survey number and with no CropID cap. The INNER JOINs still drop crops missing
        ' from Qry_Crop and months missing from Tbl_Mon.
        sSQL = "SELECT Tbl_Adangal_CropNew.CropMonth, Tbl_Mon.TamMon, Tbl_Adangal_CropNew.CropIdx, Qry_Crop.CropName, Tbl_Adangal_CropNew.SrcIdx, " &
               "Sum(Tbl_Adangal_CropNew.CropExt) AS CropExtent " &
               " FROM (Tbl_Adangal_CropNew INNER JOIN Qry_Crop ON Tbl_Adangal_CropNew.CropIDx = Qry_Crop.CropId) " &
               "INNER JOIN Tbl_Mon ON Tbl_Adangal_CropNew.CropMonth = Tbl_Mon.Monthh " &
               "GROUP BY Tbl_Adangal_CropNew.CropMonth, Tbl_Mon.TamMon, Tbl_Adangal_CropNew.CropIdx, Qry_Crop.CropName, Tbl_Adangal_CropNew.SrcIdx ; "
        cDB.CreateProc("QryCrop_ABS_WM", sSQL, CN)

        sSQL = "SELECT Tbl_Adangal_CropNew.CropIdx, Qry_Crop.CropName, Tbl_Adangal_CropNew.SrcIdx, Sum(Tbl_Adangal_CropNew.CropExt) AS CropExtent " &
               " FROM Tbl_Adangal_CropNew INNER JOIN Qry_Crop ON Tbl_Adangal_CropNew.CropIDx = Qry_Crop.CropId " &
               "GROUP BY Tbl_Adangal_CropNew.CropIdx, Qry_Crop.CropName, Tbl_Adangal_CropNew.SrcIdx ; "
        cDB.CreateProc("QryCrop_ABS_WOM", sSQL, CN)

        sSQL = "TRANSFORM Sum(Qry_1A.[CropExt]) AS SumOfCropExt " & _
                " SELECT Qry_1A.[SF_No], Qry_1A.[LTName], Qry_1A.[Monthh], Qry_1A.[SrcIdx], " & _
                "Sum(Qry_1A.[CropExt]) AS CropExtTotal FROM Qry_1A " & _
                " WHERE Qry_1A.Std_Crops = 0 and Qry_1A.CropExt <> 0 GROUP BY Qry_1A.[SF_No], " & _
                "Qry_1A.[LTName], Qry_1A.[Monthh], Qry_1A.[SrcIdx] " & _
                " PIVOT Qry_1A.[CropName]; "
        cDB.CreateProc("Qry_1A_Man_CrossTab", sSQL, CN)

        ' LTName is both a row heading and the pivot column. Each row therefore has a value only
        ' in its own land type's column, and CropExtt equals that value.
        sSQL = "TRANSFORM Sum(Qry_1A.CropExt) AS SumOfCropExt " & _
                "SELECT Qry_1A.CropName, Qry_1A.LTName, Qry_1A.Std_Crops, " & _
                "Qry_1A.Bogam, Qry_1A.Monthh, Qry_1A.SrcIdx, Sum(Qry_1A.CropExt) AS CropExtt " & _
                " FROM Qry_1A WHERE Qry_1A.CropExt <> 0 " & _
                "GROUP BY Qry_1A.CropName, Qry_1A.LTName, Qry_1A.Std_Crops, Qry_1A.Bogam, Qry_1A.Monthh, Qry_1A.SrcIdx  " & _
                "PIVOT Qry_1A.LTName; "
        cDB.CreateProc("Qry_1A_LType_CrossTab", sSQL, CN)

        ' Groups only by crop and month, so Bogam, source and Std_Crops fold together and extents
        ' spread over land type columns.
        sSQL = "TRANSFORM Sum(Qry_1A.CropExt) AS SumOfCropExt " & _
                "SELECT Qry_1A.CropName, Qry_1A.Monthh, Sum(Qry_1A.CropExt) AS CropExtt " & _
                " FROM Qry_1A WHERE Qry_1A.CropExt <> 0 GROUP BY Qry_1A.CropName, " & _
                "Qry_1A.Monthh PIVOT Qry_1A.LTName; "
        cDB.CreateProc("Qry_1A_Crop_CrossTab", sSQL, CN)


        ' Reads the CropExtt row total from Qry_1A_LType_Crosstab and groups by the same six
        ' columns the crosstab used. Each crosstab row thus becomes one row with fixed column
        ' names instead of per-land-type columns.
        sSQL = "SELECT Monthh, LTName, CropName, Bogam, Std_Crops, SrcIdx, Sum(CropExtt) AS CropExtent " & _
               " FROM Qry_1A_LType_Crosstab GROUP BY Monthh, LTName, Bogam, Std_Crops, CropName, SrcIdx "
        cDB.CreateProc("Qry_1A_LType_ABS", sSQL, CN)

        ' For each month and land type, spreads extents into one column per Bogam value. The next
        ' query does the same for SrcIdx 0 rows only.
        sSQL = "TRANSFORM Sum(Qry_1A_LType_ABS.[CropExtent]) AS SumOfCropExtent " &
               " SELECT Qry_1A_LType_ABS.[Monthh], Qry_1A_LType_ABS.[LTName] " &
               "FROM Qry_1A_LType_ABS GROUP BY Qry_1A_LType_ABS.[Monthh], Qry_1A_LType_ABS.[LTName]  " &
               "PIVOT Qry_1A_LType_ABS.[Bogam]; "

        cDB.CreateProc("Qry_1A_LType_ABS_CrossTab", sSQL, CN)

        sSQL = "TRANSFORM Sum(Qry_1A_LType_ABS.[CropExtent]) AS SumOfCropExtent " &
               " SELECT Qry_1A_LType_ABS.[Monthh], Qry_1A_LType_ABS.[LTName] " &
               "FROM Qry_1A_LType_ABS WHERE SrcIdx = 0 GROUP BY Qry_1A_LType_ABS.[Monthh], Qry_1A_LType_ABS.[LTName]  " &
               "PIVOT Qry_1A_LType_ABS.[Bogam]; "
        cDB.CreateProc("Qry_1A_Final_Irrigated_ABS", sSQL, CN)

        ' Lists structures on survey numbers whose LType is 3, ordered by their own OrdNo. The
        ' INNER JOINs drop structures with no QryAdangal row or no Tbl_BuildType match.
        sSQL = "SELECT QryAdangal.SF_No, Tbl_BuildType.BName, Tbl_Struct_Det.St_Ext, Tbl_Struct_Det.SlNo, Tbl_Struct_Det.OrdNo " _
                & "FROM (QryAdangal INNER JOIN Tbl_Struct_Det ON QryAdangal.SF_No = Tbl_Struct_Det.SF_N) " _
                & "INNER JOIN Tbl_BuildType ON Tbl_Struct_Det.St_ID = Tbl_BuildType.BIdx Where QryAdangal.LType = 3 " _
                & " Order by Tbl_Struct_Det.OrdNo ; "
        cDB.CreateProc("QryEncBuild", sSQL, CN)

        ' The LEFT JOIN from Tbl_Crop makes every crop with CropId above 0 appear. Qry_1A caps
        ' CropID at 200, so any crop above 200, or any crop with no Qry_1A rows, gives one row
        ' with Null Monthh and Null CropExtt.
        sSQL = "SELECT Tbl_Crop.CropOrd, Tbl_Crop.CropId, Tbl_Crop.CropName, Sum(Qry_1A.CropExt) AS CropExtt, Qry_1A.Monthh " & _
               " FROM Tbl_Crop LEFT JOIN Qry_1A ON Tbl_Crop.CropId = Qry_1A.CropId Where Tbl_Crop.CropID > 0 " & _
               " GROUP BY Tbl_Crop.CropOrd, Tbl_Crop.CropId, Tbl_Crop.CropName, Qry_1A.Monthh ; "
        cDB.CreateProc("Qry_1A_Excel", sSQL, CN)

        ' The WHERE tests Qry_1A.CultMon, which is Null for crops without Qry_1A rows. Only crops
        ' with at least one row whose CultMon is above 0 come out, one row per crop and CultMon.
        sSQL = "SELECT Tbl_Crop.CropOrd, Tbl_Crop.CropId, Tbl_Crop.CropName, Sum(Qry_1A.CropExt) AS CropExtt, Qry_1A.CultMon " &
               " FROM Tbl_Crop LEFT JOIN Qry_1A ON Tbl_Crop.CropId = Qry_1A.CropId Where Tbl_Crop.CropID > 0 and Qry_1A.CultMon > 0 " &
               " GROUP BY Tbl_Crop.CropOrd, Tbl_Crop.CropId, Tbl_Crop.CropName, Qry_1A.CultMon ; "
        cDB.CreateProc("Qry_1A_Excel_Cult", sSQL, CN)

        ' Totals crop extent per land type, crop, class, Bogam, month and source. The two
        ' crosstabs below spread these totals into one column per Bogam value.
        sSQL = "SELECT Qry_1A.LTName, Qry_1A.CropID, Qry_1A.CropName, Qry_1A.Class_ID, Qry_1A.Bogam, Qry_1A.Monthh, Qry_1A.SrcIdx, Sum(Qry_1A.CropExt) AS Crop_Ext " & _
               " FROM Qry_1A GROUP BY Qry_1A.LTName, Qry_1A.CropID, Qry_1A.CropName, Qry_1A.Class_ID, Qry_1A.Bogam, Qry_1A.Monthh, Qry_1A.SrcIdx ; "
        cDB.CreateProc("Qry_1A_Crop_Bogam", sSQL, CN)

        sSQL = "TRANSFORM Sum(Qry_1A_Crop_Bogam.Crop_Ext) AS Crop_Ext_Tot " & _
               " SELECT Qry_1A_Crop_Bogam.LTName, Qry_1A_Crop_Bogam.CropID, Qry_1A_Crop_Bogam.CropName, " & _
               "Qry_1A_Crop_Bogam.Monthh, Qry_1A_Crop_Bogam.Class_ID, Qry_1A_Crop_Bogam.SrcIdx, " & _
               "Sum(Qry_1A_Crop_Bogam.Crop_Ext) AS [Crop_Ext_Total]  From Qry_1A_Crop_Bogam " & _
               "GROUP BY Qry_1A_Crop_Bogam.LTName, " & _
               "Qry_1A_Crop_Bogam.CropID, Qry_1A_Crop_Bogam.CropName, Qry_1A_Crop_Bogam.Monthh, Qry_1A_Crop_Bogam.Class_ID, Qry_1A_Crop_Bogam.SrcIdx  " & _
               "PIVOT Qry_1A_Crop_Bogam.Bogam ; "
        cDB.CreateProc("Qry_1A_Crop_Bogam_Src_CrossTab", sSQL, CN)

        ' Matches the crosstab above but without SrcIdx, so extents from all sources fold into one
        ' row per land type, crop, month and class.
        sSQL = "TRANSFORM Sum(Qry_1A_Crop_Bogam.Crop_Ext) AS Crop_Ext_Tot " &
               " SELECT Qry_1A_Crop_Bogam.LTName, Qry_1A_Crop_Bogam.CropID, Qry_1A_Crop_Bogam.CropName, " &
               "Qry_1A_Crop_Bogam.Monthh, Qry_1A_Crop_Bogam.Class_ID, " &
               " Sum(Qry_1A_Crop_Bogam.Crop_Ext) AS [Crop_Ext_Total]  From Qry_1A_Crop_Bogam " &
               "GROUP BY Qry_1A_Crop_Bogam.LTName, " &
               "Qry_1A_Crop_Bogam.CropID, Qry_1A_Crop_Bogam.CropName, Qry_1A_Crop_Bogam.Monthh, Qry_1A_Crop_Bogam.Class_ID  " &
               "PIVOT Qry_1A_Crop_Bogam.Bogam ; "
        cDB.CreateProc("Qry_1A_Crop_Bogam_CrossTab", sSQL, CN)

        ' Sums rows with positive extent over the listed columns. OrdNo is part of the grouping,
        ' so rows that differ only in OrdNo stay separate. Qry_1A_Scr_New below does no summing:
        ' it returns each row with MIdx and LType added, sorted by group, survey number, Bogam,
        ' month and OrdNo.
        sSQL = " Select MonYr, Monthh, CultMon, GrpNo, SF_No, LTName, PattaNo, Bogam, SourceName, IrrName, CropName," &
            " CropID, OrdNo, Sum(CropExt) as Crop_Ext from Qry_1A Where CropExt > 0 " &
            " Group By MonYr, GrpNo, SF_No, LTName, PattaNo, Bogam, SourceName, IrrName, CropName, CropID, Monthh, CultMon, OrdNo "
        cDB.CreateProc("Qry_1A_Scr", sSQL, CN)

        sSQL = "SELECT MIdx, MonYr, Monthh, CultMon, GrpNo, SF_No, LType, LTName, PattaNo, Bogam, SourceName, IrrName, CropName, CropID, OrdNo, CropExt AS Crop_Ext " &
               "FROM Qry_1A WHERE CropExt > 0 ORDER BY GrpNo, SF_No, Bogam, Monthh, OrdNo "
        cDB.CreateProc("Qry_1A_Scr_New", sSQL, CN)


        ' Counts encroacher rows per survey number in QryBMemo_Mst. Count skips a Null EncName, so
        ' such a row adds nothing to Enc_Nos.
        sSQL = "Select SF_No, Count(EncName) As Enc_Nos " &
               " FROM qryBMemo_Mst GROUP BY SF_No "
        cDB.CreateProc("qryEncNos", sSQL, CN)

        ' For survey numbers whose LType is 3, TotalEnc counts their Tbl_Enc_Det rows within each
        ' Grp_No. CName shows the class as 'n.name', or '' for class 0. The join uses LClass, so a
        ' survey number whose LClass has no Tbl_Class row is dropped.
        sSQL = "Select QryAdangal.G_No, Tbl_Enc_Det.SF_N, QryAdangal.Ext, QryAdangal.Theervai, " &
                "Count(Tbl_Enc_Det.EncName) As TotalEnc, Tbl_Class.Grp_IDX, " &
                "QryAdangal.LClass, IIf(Tbl_Class.Class_ID = 0, '', Tbl_Class.Class_ID & '.' & Tbl_Class.ClassName) as CName, " &
                "Tbl_Class.ClassName as ClassNames, Tbl_Class.Sys, QryAdangal.OrdNo, Tbl_Enc_Det.Grp_No " &
                " FROM (Tbl_Enc_Det INNER JOIN QryAdangal On Tbl_Enc_Det.SF_N = QryAdangal.SF_No) " &
                "INNER JOIN Tbl_Class On QryAdangal.LClass = Tbl_Class.Class_ID " &
                " WHERE QryAdangal.LType = 3  GROUP BY QryAdangal.G_No, Tbl_Enc_Det.SF_N, QryAdangal.Ext, QryAdangal.Theervai, " &
               "Tbl_Class.Grp_IDX, QryAdangal.LClass, Tbl_Class.Class_ID, Tbl_Class.ClassName, Tbl_Class.Sys, QryAdangal.OrdNo, Tbl_Enc_Det.Grp_No ; "
        cDB.CreateProc("QryEncName", sSQL, CN)

        ' The join to qryEncName on survey number alone repeats rows for every matching group
        ' row. GROUP BY folds those repeats back into one row.
        sSQL = "SELECT qryEncName.Grp_No, qryEncName.G_No, QryBMemo_Mst.SF_No, QryBMemo_Mst.ClassName, " &
               "QryBMemo_Mst.Ext, QryBMemo_Mst.EncName, QryBMemo_Mst.Enc_Ext, " &
               "QryBMemo_Det.StExtt AS St_Ext, QryBMemo_Det.CropExtt AS Crop_Ext, qryEncName.Grp_IDX, qryEncName.Sys, Tbl_Enc_Det.BMemo_No " &
               " FROM (qryEncName INNER JOIN (QryBMemo_Mst INNER JOIN QryBMemo_Det ON (QryBMemo_Mst.SF_No = QryBMemo_Det.SF_No) AND (QryBMemo_Mst.EncName = QryBMemo_Det.EncName)) " &
               "ON qryEncName.SF_N = QryBMemo_Mst.SF_No) INNER JOIN Tbl_Enc_Det ON (QryBMemo_Det.SF_No = Tbl_Enc_Det.SF_N) AND (QryBMemo_Det.EncNo = Tbl_Enc_Det.SlNo) " &
               " WHERE (StExtt + CropExtt) > 0 GROUP BY qryEncName.Grp_No, qryEncName.G_No, QryBMemo_Mst.SF_No, " &
                "QryBMemo_Mst.ClassName, QryBMemo_Mst.Ext, " &
               "QryBMemo_Mst.EncName, QryBMemo_Mst.Enc_Ext, qryEncName.Grp_IDX, qryEncName.Sys, Tbl_Enc_Det.BMemo_No, QryBMemo_Det.StExtt, QryBMemo_Det.CropExtt ; "
        ' The WHERE drops detail rows whose structure and crop extents add to 0, such as an
        ' encroachment with neither a structure nor a matching crop row. QryBMemo_Det has already
        ' turned both Null extents into 0.
        cDB.CreateProc("QryBMemo_List", sSQL, CN)

        ' Gives one row per patta with one column per LTName holding that land type's Ext, plus
        ' TotalExt and TotalTheervai. PattaNo & '' turns Null into '', so Null and empty patta
        ' numbers are both left out. Rows with LType above 2 are excluded.
        sSQL = "TRANSFORM Sum(qryAdangal.Ext) AS SumOfExt " & _
                "SELECT QryAdangal.Patta_No, qryAdangal.PattaNo, qryAdangal.OwnerName, " & _
                "Sum(qryAdangal.Ext) AS TotalExt, Sum(qryAdangal.Theervai) AS TotalTheervai FROM qryAdangal " & _
                "WHERE (qryAdangal.PattaNo & '' <> '') AND (qryAdangal.LType <= 2) GROUP BY qryAdangal.Patta_No, qryAdangal.PattaNo, " & _
                "qryAdangal.OwnerName " & _
                "PIVOT qryAdangal.LTName ; "
        cDB.CreateProc("Qry10Part2", sSQL, CN)

        ' Builds the same crosstab over QryAdangalNew. The two queries after it do the same over
        ' Qry_ZAdangal and Qry_ZAdangalNew, with DISTINCT added to the row headings.
        sSQL = "TRANSFORM Sum(QryAdangalNew.Ext) AS SumOfExt " &
                "SELECT QryAdangalNew.Patta_No, QryAdangalNew.PattaNo, QryAdangalNew.OwnerName, " &
                "Sum(QryAdangalNew.Ext) AS TotalExt, Sum(QryAdangalNew.Theervai) AS TotalTheervai FROM QryAdangalNew " &
                "WHERE (QryAdangalNew.PattaNo & '' <> '') AND (QryAdangalNew.LType <= 2) GROUP BY QryAdangalNew.Patta_No, QryAdangalNew.PattaNo, " &
                "QryAdangalNew.OwnerName " &
                "PIVOT QryAdangalNew.LTName ; "
        cDB.CreateProc("Qry10Part2New", sSQL, CN)

        sSQL = "TRANSFORM Sum(Qry_ZAdangal.Ext) AS SumOfExt " &
                "SELECT distinct Qry_ZAdangal.Patta_No, Qry_ZAdangal.PattaNo, Qry_ZAdangal.OwnerName, " &
                "Sum(Qry_ZAdangal.Ext) AS TotalExt, Sum(Qry_ZAdangal.Theervai) AS TotalTheervai FROM Qry_ZAdangal " &
                "WHERE (Qry_ZAdangal.PattaNo & '' <> '') AND (Qry_ZAdangal.LType <= 2) GROUP BY Qry_ZAdangal.Patta_No, Qry_ZAdangal.PattaNo, " &
                "Qry_ZAdangal.OwnerName " &
                "PIVOT Qry_ZAdangal.LTName ; "
        cDB.CreateProc("Qry_10Part2", sSQL, CN)

        sSQL = "TRANSFORM Sum(Qry_ZAdangalNew.Ext) AS SumOfExt " &
                "SELECT distinct Qry_ZAdangalNew.Patta_No, Qry_ZAdangalNew.PattaNo, Qry_ZAdangalNew.OwnerName, " &
                "Sum(Qry_ZAdangalNew.Ext) AS TotalExt, Sum(Qry_ZAdangalNew.Theervai) AS TotalTheervai FROM Qry_ZAdangalNew " &
                "WHERE (Qry_ZAdangalNew.PattaNo & '' <> '') AND (Qry_ZAdangalNew.LType <= 2) GROUP BY Qry_ZAdangalNew.Patta_No, Qry_ZAdangalNew.PattaNo, " &
                "Qry_ZAdangalNew.OwnerName " &
                "PIVOT Qry_ZAdangalNew.LTName ; "
        cDB.CreateProc("Qry_10Part2New", sSQL, CN)


        ' Pairs each patta holder with the survey numbers that carry its PattaNo. Pattas with
        ' Patta_No 0 or less and rows with G_No 0 or less are left out.
        sSQL = "SELECT Tbl_Patta.Patta_No, Tbl_Patta.PattaNo, Tbl_Patta.OwnerName, Tbl_Patta.Mobiles, Tbl_Patta.AadhaarNo, " & _
                "QryAdangal.LTName, QryAdangal.SF_No, QryAdangal.Ext  FROM Tbl_Patta INNER JOIN QryAdangal " & _
                "ON Tbl_Patta.PattaNo = QryAdangal.PattaNo  WHERE QryAdangal.G_No > 0 and Tbl_Patta.Patta_No > 0 ORDER BY Tbl_Patta.Patta_No ; "
        cDB.CreateProc("QryPatta_SFNo", sSQL, CN)

        ' Matches a patta row to Thandal rows whose Patta_BMem_No equals its PattaNo. QryThandal
        ' holds only village-0 rows and rows of the build-time village, so this query holds no
        ' others.
        sSQL = "Select Tbl_10Part2.Patta_No, Tbl_10Part2.PattaNo, Tbl_10Part2.OwnerName, QryThandal.* " & _
            "From Tbl_10Part2 INNER Join QryThandal On Tbl_10Part2.PattaNo = QryThandal.Patta_BMem_No "
        cDB.CreateProc("Qry14_Patta", sSQL, CN)

        ' Matches memo rows to Thandal rows through the '0/' & Sl_No key. A memo with several
        ' QryBMemo_Det rows repeats once per detail row.
        sSQL = "Select QryBMemo_Det.Sl_No, QryBMemo_Det.BMemNo, QryBMemo_Det.EncName, QryThandal.* " & _
            "From QryBMemo_Det INNER Join QryThandal On QryBMemo_Det.BMemNo = QryThandal.Patta_BMem_No "
        cDB.CreateProc("Qry14_BMemo", sSQL, CN)

        ' Builds OwnerNames from relation name, RelUni and owner name, separated by spaces. Access
        ' & treats Null as an empty string, so a missing part leaves extra spaces rather than a
        ' Null result. Name rows whose gender, relation or caste code is missing from its lookup
        ' table are dropped.
        sSQL = "SELECT Tbl_PattaNames.*, Tbl_PattaNames.RelationName & ' ' & Tbl_Rel.RelUni & ' ' & Tbl_PattaNames.OwnerName as OwnerNames, Tbl_Gender.GDesc as Gender, Tbl_Castte.Castte, Tbl_Rel.RelUni " & _
                "FROM ((Tbl_PattaNames INNER JOIN Tbl_Gender ON Tbl_PattaNames.GenCode = Tbl_Gender.GCode) " & _
                "INNER JOIN Tbl_Rel ON Tbl_PattaNames.RelCode = Tbl_Rel.WIdx) " & _
                "INNER JOIN Tbl_Castte ON Tbl_PattaNames.CasteCode = Tbl_Castte.CIdx "
        cDB.CreateProc("QryPattaNames", sSQL, CN)

        ' Gives one row per patta with its SlNo 1 name row. The join from Tbl_Adangal repeats each
        ' patta once per survey number, and DISTINCT folds those repeats. A patta with no
        ' Tbl_Adangal row, or with a type, agriculture code or caste lacking a lookup row, is left
        ' out.
        sSQL = "SELECT DISTINCT Tbl_Patta.PattaNo, Tbl_Patta.Patta_No, Tbl_Patta.OwnerName, " &
                "Tbl_Patta.Mobiles, Tbl_Patta.AadhaarNo, Tbl_PattaType.PCode, Tbl_PattaType.PattaType, QryPattaNames.VillCode, " &
                "QryPattaNames.OwnerNames, QryPattaNames.GenCode, QryPattaNames.Gender, Tbl_Agri.AIdx, Tbl_Agri.ADesc as AgriType, " &
                "QryPattaNames.CasteCode, Tbl_Castte.Castte " &
                "FROM ((((Tbl_Adangal INNER JOIN Tbl_Patta ON Tbl_Adangal.PattaNo = Tbl_Patta.PattaNo) " &
                "INNER JOIN QryPattaNames ON Tbl_Patta.Patta_No = QryPattaNames.Patta_No) INNER JOIN Tbl_PattaType ON Tbl_Patta.PattaType = Tbl_PattaType.PCode) " &
                "INNER JOIN Tbl_Agri ON Tbl_Patta.AgriCode = Tbl_Agri.AIdx) INNER JOIN Tbl_Castte ON QryPattaNames.CasteCode = Tbl_Castte.CIdx " &
                "WHERE Tbl_Patta.Patta_No > 0 AND QryPattaNames.SlNo = 1 ORDER BY Tbl_Patta.Patta_No "
        cDB.CreateProc("QryAgriChittas", sSQL, CN)


        ' Saved with the same SQL as QryAgriChittas, so both names return the same rows.
        sSQL = "SELECT DISTINCT Tbl_Patta.PattaNo, Tbl_Patta.Patta_No, Tbl_Patta.OwnerName, " & _
               " Tbl_Patta.Mobiles, Tbl_Patta.AadhaarNo, Tbl_PattaType.PCode, Tbl_PattaType.PattaType, QryPattaNames.VillCode, " & _
               "QryPattaNames.OwnerNames, QryPattaNames.GenCode, QryPattaNames.Gender, Tbl_Agri.AIdx, Tbl_Agri.ADesc as AgriType, " & _
               "QryPattaNames.CasteCode, Tbl_Castte.Castte " & _
               "FROM ((((Tbl_Adangal INNER JOIN Tbl_Patta ON Tbl_Adangal.PattaNo = Tbl_Patta.PattaNo) " & _
               "INNER JOIN QryPattaNames ON Tbl_Patta.Patta_No = QryPattaNames.Patta_No) INNER JOIN Tbl_PattaType ON Tbl_Patta.PattaType = Tbl_PattaType.PCode) " & _
               "INNER JOIN Tbl_Agri ON Tbl_Patta.AgriCode = Tbl_Agri.AIdx) INNER JOIN Tbl_Castte ON QryPattaNames.CasteCode = Tbl_Castte.CIdx " & _
               "WHERE Tbl_Patta.Patta_No > 0 AND QryPattaNames.SlNo = 1 ORDER BY Tbl_Patta.Patta_No "
        cDB.CreateProc("QryAgriChitta", sSQL, CN)

        ' Multi counts name rows per PattaNo, Patta_No, Mobiles and AadhaarNo. Name rows of one
        ' patta with different mobile or Aadhaar values form separate groups, each with its own
        ' count.
        sSQL = "SELECT PattaNo, Patta_No, Mobiles, AadhaarNo, Count(PattaNo) as Multi FROM Tbl_PattaNames " & _
                "Group by PattaNo, Patta_No, Mobiles, AadhaarNo "
        cDB.CreateProc("QryPattaMulti", sSQL, CN)

        ' Lists pattas with at least one crop row on any of their survey numbers. DISTINCT folds
        ' the repeats caused by several crop rows or survey numbers.
        sSQL = "SELECT DISTINCT Tbl_Adangal.PattaNo, Tbl_Patta.Patta_No, Tbl_Patta.Mobiles, Tbl_Patta.AadhaarNo " & _
                "FROM (Tbl_Adangal_CropNew INNER JOIN Tbl_Adangal ON Tbl_Adangal_CropNew.SF_No = Tbl_Adangal.SF_No) " & _
                "INNER JOIN Tbl_Patta ON Tbl_Adangal.PattaNo = Tbl_Patta.PattaNo WHERE Tbl_Patta.Patta_No > 0 "
        cDB.CreateProc("Qry1A_Agri", sSQL, CN)

        ' Totals S_Ext per member and patta for pattas with AgriCode 1 or 3. A member is matched
        ' on both patta number and serial number (SlNo = S_MemNo). Mobiles and AadhaarNo come from
        ' both Tbl_Patta and Tbl_PattaNames under the same names, so readers must tell the two
        ' apart by table.
        sSQL = "SELECT Tbl_SubDet.S_MemNo, Tbl_PattaNames.GenCode, Tbl_PattaNames.CasteCode, " &
            "Tbl_Patta.PattaType, Tbl_PattaNames.Mobiles, Tbl_PattaNames.AadhaarNo, " &
            "Tbl_Patta.AadhaarNo, Tbl_Patta.Mobiles, Tbl_SubDet.S_PattaNo, Sum(Tbl_SubDet.S_Ext) AS Tot_Ext " &
            " FROM Tbl_Patta INNER JOIN (Tbl_PattaNames INNER JOIN Tbl_SubDet ON (Tbl_PattaNames.SlNo = Tbl_SubDet.S_MemNo) " &
            "AND (Tbl_PattaNames.PattaNo = Tbl_SubDet.S_PattaNo)) ON Tbl_Patta.PattaNo = Tbl_PattaNames.PattaNo " &
            " WHERE Tbl_Patta.AgriCode IN (1,3) GROUP BY Tbl_SubDet.S_MemNo, Tbl_PattaNames.GenCode, Tbl_PattaNames.CasteCode, " &
            "Tbl_Patta.PattaType, Tbl_SubDet.S_PattaNo, Tbl_Patta.Mobiles, Tbl_PattaNames.Mobiles, " &
            "Tbl_Patta.AadhaarNo, Tbl_PattaNames.AadhaarNo "
        cDB.CreateProc("QrySubDet", sSQL, CN)

        ' The inner SELECT totals Ext per patta and leaves out Null, empty and '0' patta numbers.
        ' The outer SELECT sorts those totals by the numeric Patta_No.
        sSQL = "SELECT * FROM (SELECT A.PattaNo, P.Patta_No, Sum(A.Ext) AS TotExt, " &
               "P.Mobiles, P.AadhaarNo FROM Tbl_Adangal AS A INNER JOIN Tbl_Patta AS P ON A.PattaNo = P.PattaNo " &
               "WHERE A.PattaNo & '' <> '' and A.PattaNo <> '0' GROUP BY A.PattaNo, P.Patta_No, P.Mobiles, P.AadhaarNo)  ORDER BY Patta_No; "
        cDB.CreateProc("QryPatta_Ext", sSQL, CN)


        ' Uses the same joins as QryAgriChittas plus PM_Scheme, but drops the SlNo = 1 test. A
        ' patta with several name rows therefore gives one row per name.
        sSQL = "SELECT DISTINCT Tbl_Patta.PattaNo, Tbl_Patta.Patta_No, Tbl_Patta.OwnerName, Tbl_Patta.Mobiles, " &
            "Tbl_Patta.AadhaarNo, Tbl_Patta.PM_Scheme, Tbl_PattaType.PCode, Tbl_PattaType.PattaType, " &
            "QryPattaNames.VillCode, QryPattaNames.OwnerNames, QryPattaNames.GenCode, QryPattaNames.Gender, " &
            "Tbl_Agri.AIdx, Tbl_Agri.ADesc AS AgriType, QryPattaNames.CasteCode, Tbl_Castte.Castte " &
            " FROM ((((Tbl_Adangal INNER JOIN Tbl_Patta ON Tbl_Adangal.PattaNo = Tbl_Patta.PattaNo) " &
            "INNER JOIN QryPattaNames ON Tbl_Patta.Patta_No = QryPattaNames.Patta_No) " &
            "INNER JOIN Tbl_PattaType ON Tbl_Patta.PattaType = Tbl_PattaType.PCode) " &
            "INNER JOIN Tbl_Agri ON Tbl_Patta.AgriCode = Tbl_Agri.AIdx) INNER JOIN Tbl_Castte ON QryPattaNames.CasteCode = Tbl_Castte.CIdx " &
            " WHERE Tbl_Patta.Patta_No > 0 ORDER BY Tbl_Patta.Patta_No; "
        cDB.CreateProc("QryPatta_AllNames", sSQL, CN)


        ' EncExtt totals structure and crop extents per memo. TotalValue = 10 + EncExtt * 12 and
        ' Roundedd = Int(TotalValue) + 1; Access lets the later column reuse the TotalValue alias.
        ' EncExtt 0.3 gives 13.6 and Roundedd 14; EncExtt 0.5 gives exactly 16 and still Roundedd
        ' 17. The LEFT JOIN keeps memos without a receipt, with Null Recp_Date and Recp_Amt. A
        ' memo with several receipts gives one row per receipt.
        sSQL = "Select Sl_No, BMemNo, EncName, EncExtt, 10+(EncExtt*12) AS TotalValue, Int(TotalValue)+1 AS Roundedd, Recp_Date, Recp_Amt from " &
                "( SELECT Sl_No, BMemNo, EncName, Sum(StExtt) + Sum(CropExtt) AS EncExtt, " &
                "Tbl_Thandal_Det.Recp_Date, Tbl_Thandal_Det.Recp_Amt FROM QryBMemo_Det " &
                "LEFT JOIN Tbl_Thandal_Det ON QryBMemo_Det.BMemNo = Tbl_Thandal_Det.Patta_BMem_No Group By Sl_No, BMemNo, EncName, Recp_Date, Recp_Amt ) "
        cDB.CreateProc("QryBMemo_14", sSQL, CN)

        ' Lists each E_SF_No that occurs more than once, with its count; First returns the grouped
        ' value itself. Count ignores Nulls, so Null E_SF_No rows never pass the HAVING test.
        sSQL = "SELECT First(OnlineData.[E_SF_No]) AS [SF_No_Dup], Count(OnlineData.[E_SF_No]) AS NumberOfDups " & _
               "FROM OnlineData GROUP BY OnlineData.[E_SF_No] HAVING Count(OnlineData.[E_SF_No]) > 1 "
        cDB.CreateProc("OnlineData_Dup", sSQL, CN)

        ' The INNER JOIN keeps only pattas that QryPatta_Ext totals, those with a usable PattaNo
        ' in Tbl_Adangal.
        sSQL = "SELECT QryPatta_AllNames.*, QryPatta_Ext.TotExt FROM QryPatta_AllNames INNER JOIN QryPatta_Ext ON QryPatta_AllNames.PattaNo = QryPatta_Ext.PattaNo " & _
               "ORDER BY QryPatta_AllNames.Patta_No; "
        cDB.CreateProc("QryPatta_AllNames_Ext", sSQL, CN)

        ' Unlike Qry_Crops_Found, keeps rows with CropExt 0 or below and drops only Null extents.
        ' Each survey number's total is split by Bogam.
        sSQL = "Select Tbl_Adangal_CropNew.SF_No As SF_Nos, Tbl_Adangal_CropNew.Bogam, Sum(Tbl_Adangal_CropNew.CropExt) As CropExtt " & _
               " From Tbl_Adangal_CropNew WHERE Tbl_Adangal_CropNew.[CropExt] IS NOT NULL Group By Tbl_Adangal_CropNew.SF_No, Tbl_Adangal_CropNew.Bogam;"
        cDB.CreateProc("Qry_Crops_Found_Bogam", sSQL, CN)

        ' Output columns take their names from the Bogam values found: Bogam 1 and 2 give columns
        ' [1] and [2]. A Bogam value with no rows gives no column. CropExtt_Total sums all Bogam
        ' values of the survey number.
        sSQL = "TRANSFORM Sum(Qry_Crops_Found_Bogam.[CropExtt]) AS SumOfCropExtt " & _
               " Select Qry_Crops_Found_Bogam.[SF_Nos], Sum(Qry_Crops_Found_Bogam.[CropExtt]) As [CropExtt_Total] " & _
               " From Qry_Crops_Found_Bogam Group By Qry_Crops_Found_Bogam.[SF_Nos] PIVOT Qry_Crops_Found_Bogam.[Bogam]; "
        cDB.CreateProc("Qry_Crops_Found_Bogam_Crosstab", sSQL, CN)

        ' Hold the Bogam 1 and 2 column expressions for Qry_AdangalView_Bogam. They read the
        ' crosstab's own columns unless the checks below swap in a constant.
        Dim colFVal As String = "Qry_Crops_Found_Bogam_Crosstab.[1]"
        Dim colSVal As String = "Qry_Crops_Found_Bogam_Crosstab.[2]"

        ' Queries the crosstab saved just above, so that crosstab must be saved first. With no
        ' Bogam 1 row, the pivot has no [1] column and the view would fail on it, so 0 as [1] is
        ' used instead. This choice is fixed when the view is saved and stays until Create_Queries
        ' runs again, even after Bogam 1 rows appear.
        If Not cDB.FieldExists_SQL(CN, "Select * from Qry_Crops_Found_Bogam_Crosstab", "1") Then
            colFVal = " 0 as [1]"
        End If

        ' Applies the same test to column [2].
        If Not cDB.FieldExists_SQL(CN, "Select * from Qry_Crops_Found_Bogam_Crosstab", "2") Then
            colSVal = " 0 as [2]"
        End If

        If Not cDB.FieldExists_SQL(CN, "Select * from Qry_Crops_Found_Bogam_Crosstab", "2") Then
            colSVal = " 0 as [2]"
        End If

        ' {0} and {1} receive the two column expressions. With data only for Bogam 1, the select
        ' list reads "Qry_AAdangal.*, Qry_Crops_Found_Bogam_Crosstab.[1],  0 as [2], ...". The
        ' LEFT JOIN keeps survey numbers without crops; their crosstab columns come back Null,
        ' except a constant 0 column.
        sSQL = "Select Qry_AAdangal.*, {0}, {1}, Qry_Crops_Found_Bogam_Crosstab.CropExtt_Total  " & _
               "From Qry_AAdangal LEFT Join Qry_Crops_Found_Bogam_Crosstab On Qry_AAdangal.SF_No = Qry_Crops_Found_Bogam_Crosstab.SF_Nos; "
        sSQL = String.Format(sSQL, colFVal, colSVal)
        cDB.CreateProc("Qry_AdangalView_Bogam", sSQL, CN)


        ' The RIGHT JOIN keeps every crop row, and the IS NULL test keeps only those whose SF_No
        ' has no QryAdangal row at all. Qry_1A drops these rows.
        sSQL = "SELECT QryAdangal.SF_No, Tbl_Adangal_CropNew.SF_No, Tbl_Adangal_CropNew.CropMonth, Tbl_Adangal_CropNew.Bogam, Tbl_Adangal_CropNew.CropIDx, Tbl_Adangal_CropNew.CropExt
                FROM QryAdangal RIGHT JOIN Tbl_Adangal_CropNew ON QryAdangal.SF_No = Tbl_Adangal_CropNew.SF_No
                WHERE QryAdangal.SF_No IS NULL "
        cDB.CreateProc("qry1A_err", sSQL, CN)

        ''AC CHITTA REPORT

        sSQL = "SELECT OnlineChitta.C_SeqNo, Val(OnlineChitta.C_PattaNo) AS Patta_No, OnlineChitta.C_PattaNo AS PattaNo, OnlineChitta.C_RelationName AS RelationName, Tbl_Rel.WName AS RelName, Tbl_Rel.RelUni, OnlineChitta.C_OwnerName AS OwnerName, (OnlineChitta.C_RelationName &' '& Tbl_Rel.RelUni & ' '& OnlineChitta.C_OwnerName) AS OwnerNames, Tbl_Gender.GDesc AS Gender, OnlineChitta.C_RelCode, OnlineChitta.C_GenCode, OnlineChitta.C_OrdNo AS OrdNo
                FROM (OnlineChitta INNER JOIN Tbl_Rel ON OnlineChitta.C_RelCode = Tbl_Rel.WIdx) INNER JOIN Tbl_Gender ON OnlineChitta.C_GenCode = Tbl_Gender.GCode
                ORDER BY Val(OnlineChitta.C_PattaNo) ASC , Val(OnlineChitta.C_OrdNo); "
        ' Patta_No is the numeric value of the text patta number. Sorting on Val keeps numeric
        ' order, '9' before '10', where text order would put '10' first. Owners within a patta
        ' follow Val(C_OrdNo). Rows whose relation or gender code lacks a lookup row are dropped.
        cDB.CreateProc("QryChitta", sSQL, CN)

        sSQL = "SELECT OnlineChittaN.C_SeqNo, Val(OnlineChittaN.C_PattaNo) AS Patta_No, OnlineChittaN.C_PattaNo AS PattaNo, OnlineChittaN.C_RelationName AS RelationName, Tbl_Rel.WName AS RelName, Tbl_Rel.RelUni, OnlineChittaN.C_OwnerName AS OwnerName, (OnlineChittaN.C_RelationName &' '& Tbl_Rel.RelUni & ' '& OnlineChittaN.C_OwnerName) AS OwnerNames, Tbl_Gender.GDesc AS Gender, OnlineChittaN.C_RelCode, OnlineChittaN.C_GenCode, OnlineChittaN.C_OrdNo AS OrdNo
                FROM (OnlineChittaN INNER JOIN Tbl_Rel ON OnlineChittaN.C_RelCode = Tbl_Rel.WIdx) INNER JOIN Tbl_Gender ON OnlineChittaN.C_GenCode = Tbl_Gender.GCode
                ORDER BY Val(OnlineChittaN.C_PattaNo) ASC , Val(OnlineChittaN.C_OrdNo); "
        ' Builds the same query over OnlineChittaN, which QryChittaExtN and QryChitta_OnlineN
        ' read.
        cDB.CreateProc("QryChittaN", sSQL, CN)

        ' Totals extent per patta by matching QryAReg to QryChitta on the text PattaNo, so patta
        ' numbers must agree character for character.
        sSQL = "SELECT QryChitta.Patta_No, QryChitta.PattaNo, Sum(QryAReg.Ext) AS TotExt
                From QryAReg INNER Join QryChitta On QryAReg.PattaNo = QryChitta.PattaNo
                Group By QryChitta.Patta_No, QryChitta.PattaNo; "
        cDB.CreateProc("QryChittaExt", sSQL, CN)

        ' The LEFT JOIN keeps chitta rows whose patta has no extent total. IIF(ISNULL(...)) turns
        ' their Null total into 0, so a patta with no QryAReg rows shows Tot_Ext 0.
        sSQL = "SELECT QryChitta.*, IIF(ISNULL(qryChittaExt.TotExt),0,qryChittaExt.TotExt) as Tot_Ext
                FROM QryChitta LEFT JOIN qryChittaExt ON QryChitta.PattaNo = qryChittaExt.PattaNo; "
        cDB.CreateProc("QryChitta_Online", sSQL, CN)

        ' Builds the same extent totals for the N tables, matching QryARegN to QryChittaN on
        ' PattaNo.
        sSQL = "SELECT QryChittaN.Patta_No, QryChittaN.PattaNo, Sum(QryARegN.Ext) AS TotExt
                From QryARegN INNER Join QryChittaN On QryARegN.PattaNo = QryChittaN.PattaNo
                Group By QryChittaN.Patta_No, QryChittaN.PattaNo; "
        cDB.CreateProc("QryChittaExtN", sSQL, CN)

        ' Mirrors QryChitta_Online for the N tables, turning a Null total into 0.
        sSQL = "SELECT QryChittaN.*, IIF(ISNULL(qryChittaExtN.TotExt),0,qryChittaExtN.TotExt) as Tot_Ext
                FROM QryChittaN LEFT JOIN qryChittaExtN ON QryChittaN.PattaNo = qryChittaExtN.PattaNo; "
        cDB.CreateProc("QryChitta_OnlineN", sSQL, CN)

        ' Builds a crosstab straight from OnlineData: one row per patta number and name, one
        ' column per E_LType value up to 2 named after that value, with T_Ext and T_Theervai as
        ' row totals. E_PattaNo & '' drops Null and empty patta numbers alike.
        sSQL = "TRANSFORM Sum(OnlineData.E_Ext) as Ext
                SELECT  OnlineData.E_PattaNo, OnlineData.E_PattaName, Sum(OnlineData.E_Ext) as T_Ext, Sum(OnlineData.E_Theervai) as T_Theervai
                FROM OnlineData
                WHERE ( OnlineData.E_PattaNo & '' <> '' AND OnlineData.E_LType <= 2)
                GROUP BY OnlineData.E_PattaName, OnlineData.E_PattaNo
                PIVOT OnlineData.E_LType;"
        cDB.CreateProc("QryOnline_10Part2", sSQL, CN)

        ' Called only after every query above has been saved.
        Update_Final()

    End Sub


End Module
