' Lets the user pick crops from Tbl_Crop in a grid and returns the choice through sCropCodes, a
' comma-separated id list that is read on load and replaced on save. Loading fills the grid twice:
' first the crops already in sCropCodes, ticked and locked when their id is in the list, then
' every other crop, unticked. Saving joins the ticked ids and closes with OK, or with Cancel and a
' message when nothing is ticked.
Option Compare Text
Imports DevComponents.DotNetBar
Imports lanbeTra
Imports Telerik.WinControls.UI

Public Class FrmSelCrops
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        pnlTop.BackColor = softBackColor
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub FrmSelCrops_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub FrmSelCrops_Load(sender As Object, e As EventArgs) Handles Me.Load
        GetDet()
    End Sub
    Private Sub GetDet()
        ' Used crops load first so they sit at the top of the grid, above the unused ones.
        FillDet(True)
        FillDet(False)
    End Sub
    ''' <summary>
    ''' Keeps only whole numbers, so " '3', x,5" becomes "3,5"; an empty result becomes "0" so the
    ''' IN clause stays valid.
    ''' </summary>
    Private Function SafeIdList(sCodes As String) As String
        Dim sIds As New List(Of String)
        Dim lId As Long
        For Each sPart As String In Split(sCodes, ",")
            If Long.TryParse(Replace(Trim(sPart), "'", ""), lId) Then sIds.Add(lId.ToString())
        Next
        If sIds.Count = 0 Then sIds.Add("0")
        Return Join(sIds.ToArray(), ",")
    End Function
    Private Sub FillDet(blnUsedCrops As Boolean)
        Dim sSql As String = ""
        Dim GVRow As GridViewRowInfo = Nothing
        Dim dt As DataTable = Nothing
        Dim sUsed() As String = Nothing

        If blnUsedCrops = False Then
            sSql = "Select CropName, CropId from Tbl_Crop WHERE "
            If sCropCodes <> "" Then
                sSql &= " CropID > 0 and CropID NOT IN (" & SafeIdList(sCropCodes) & ") "
            Else
                ' With no prior selection, every crop with an id from 1 to 200 is offered, sorted
                ' by CropOrd.
                sSql &= " CropID between 1 And 200 Order by CropOrd ASC "
            End If
        Else
            sUsed = Split(sCropCodes, ",")
            sSql = "Select CropName, CropId from Tbl_Crop WHERE "
            If sCropCodes <> "" Then
                sSql &= " CropID > 0 and CropID IN (" & SafeIdList(sCropCodes) & ") "
            Else
                ' An empty sCropCodes gives IN (0), which together with CropID > 0 returns no used
                ' rows.
                sSql &= " CropID > 0 and CropID IN (" & SafeIdList(sCropCodes) & ") "
            End If
        End If

        dt = cDB.FillData(sSql, CN, True)

        With grdDet
            For i As Integer = 0 To dt.Rows.Count - 1
                With grdDet
                    GVRow = .Rows.AddNew()
                    .Rows(GVRow.Index).Cells(1).Value = cGen.TrimQ(dt.Rows(i)("CropName"), False, True)
                    .Rows(GVRow.Index).Cells(2).Value = cGen.TrimQ(dt.Rows(i)("CropId"), False, True)
                    If blnUsedCrops Then
                        ' Column 0 is the tick box, column 1 the name and column 2 the id that
                        ' save reads back.
                        .Rows(GVRow.Index).Cells(0).Value = 1
                        .Rows(GVRow.Index).Cells(0).ReadOnly = sUsed.Contains(cGen.TrimQ(dt.Rows(i)("CropId"), False, True))
                    End If
                End With
            Next
        End With
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim sCd As String = ""
        With grdDet
            For i As Integer = 0 To .RowCount - 1
                If CBool(.Rows(i).Cells(0).Value) Then sCd &= IIf(sCd = "", "", ",") & Trim(.Rows(i).Cells(2).Value.ToString)
            Next
        End With
        If sCd = "" Then
            Me.DialogResult = DialogResult.Cancel
            TamilMsg("gapu;fs; vJt[k; Bju;e;bjLf;fg;gltpy;iy ", MessageBoxButtons.OK, "")
            Me.Close()
        Else
            Me.DialogResult = DialogResult.OK
            sCropCodes = sCd
            Me.Close()
        End If
    End Sub

    Private Sub txtMon_ValueChanged(sender As Object, e As EventArgs) Handles txtMon.ValueChanged

    End Sub
End Class
