' Builds a list of SF numbers from the rows picked on the frmBMem grid, shows the summed TotalEnc
' for them, and fills a file number from GenMaxCode over Max(GrpNo). Saving stamps that number as
' Grp_No on the crop, structure and Enc detail rows for those SF numbers and rewrites its
' Tbl_BMemo_Mst row. txtSFNo.Tag carries the quoted list from load to save.
Option Compare Text
Imports Telerik.WinControls.UI

Public Class FrmMultiBMemo
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        pnlBottom.BackColor = softBackColor
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub txtEncNos_ValueChanged(sender As Object, e As EventArgs) Handles txtEncNos.ValueChanged
        ' Save stays off unless the summed Enc count is positive.
        cmdSave.Enabled = txtEncNos.Value > 0
    End Sub
    Private Sub FrmMultiBMemo_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim SrlList As String, AdgView As frmAdangalView
        SrlList = ""
        Dim strSQL As String = ""
        AdgView = frmBMem
        With AdgView
            ' In cell-select mode the grid's selected rows are used; otherwise the rows come from
            ' GetCheckedRows.
            If .grdAdangal.SelectionMode = GridViewSelectionMode.CellSelect Then
                For I As Integer = 0 To .grdAdangal.SelectedRows.Count - 1
                    SrlList = SrlList & IIf(SrlList = "", "", ",") & cGen.TrimQ(.grdAdangal.SelectedRows(I).Cells("SF_No").Value, False, True)
                Next
            Else
                For Each dRow As GridViewRowInfo In GetCheckedRows(.grdAdangal)
                    SrlList = SrlList & IIf(SrlList = "", "", ",") & cGen.TrimQ(dRow.Cells("SF_No").Value, False, True)
                Next
            End If
        End With
        AdgView = Nothing
        If SrlList <> "" Then
            txtSFNo.Text = SrlList
            ' For example "12,15A" becomes "'12','15A'", the form every IN clause below needs.
            txtSFNo.Tag = "'" & Replace(SrlList, ",", "','") & "'"
        Else
            ' With nothing picked, the Enc total and file number are never loaded.
            Exit Sub
        End If

        strSQL = "Select Sum(TotalEnc) as EncNos from QryEncName Where SF_N IN (" & txtSFNo.Tag & ") "
        txtEncNos.Value = Val(cGen.TrimQ(cDB.GetValueAt(CN, strSQL, "EncNos"), False, True))
        txtFileNo.Value = Val(cDB.GenMaxCode(CN, "Select Max(GrpNo) from Tbl_BMemo_Mst", 1, ""))

    End Sub

    Private Sub FrmMultiBMemo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim SqlStr As String = ""
        ' Each statement runs only if the previous one returned True, so a failure stops the chain
        ' with earlier updates left applied.
        SqlStr = "Update Tbl_Adangal_CropNew Set Grp_No = " & txtFileNo.Value & " Where SF_No In (" & txtSFNo.Tag & ") "
        If cDB.ExecuteQuery(SqlStr, CN) Then
            SqlStr = "Update Tbl_Struct_Det Set Grp_No = " & txtFileNo.Value & " Where SF_N In (" & txtSFNo.Tag & ") "
            If cDB.ExecuteQuery(SqlStr, CN) Then
                ' Deleting before inserting leaves a single master row per GrpNo even when the
                ' number is reused.
                SqlStr = "Delete from Tbl_BMemo_Mst Where GrpNo = " & txtFileNo.Value
                If cDB.ExecuteQuery(SqlStr, CN) Then
                    SqlStr = "Insert Into Tbl_BMemo_Mst (GrpNo) Values (" & txtFileNo.Value & ") "


                    If cDB.ExecuteQuery(SqlStr, CN) Then


                        SqlStr = "Update Tbl_Enc_Det Set Grp_No = " & txtFileNo.Value & " Where SF_N In (" & txtSFNo.Tag & ") "
                        ' The saved flag, message and close happen only after the final update
                        ' succeeds.
                        If cDB.ExecuteQuery(SqlStr, CN) Then blnAdangalSaved = True : TamilMsg("cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", MessageBoxButtons.OK, "") : Close()
                    End If
                End If
            End If
        End If


    End Sub

    Private Sub txtBogam_ValueChanged(sender As Object, e As EventArgs) Handles txtFileNo.ValueChanged

    End Sub
End Class
