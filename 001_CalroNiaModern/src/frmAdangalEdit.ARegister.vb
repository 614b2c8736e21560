' Saves the form's entries into Tbl_AReg and summarises the structure grid as text.
' UpdateARegister inserts or updates depending on whether a row with the given SF_No exists, and
' GetWaterRes joins the grid rows in order.
Option Compare Text

Imports System
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports Telerik.WinControls.UI

Partial Public Class frmAdangalEdit
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub UpdateARegister(ByVal sTag As String)
        Dim sQry As String = ""

        ' Doubling each single quote keeps sTag inside the SQL string literal.
        sQry = "Select * from Tbl_AReg Where SF_No = '" & Replace(sTag, "'", "''") & "' "

        If cDB.RecFound(sQry, CN) = False Then
            sQry = "Insert into Tbl_AReg (SFNo,SubDiv,SF_No,LType,Ext,Theervai,UOM,PattaNo) Values ('" & cGen.TrimQ(txtSFNo.Text, False, True) & "','" & cGen.TrimQ(txtSubDiv.Text, False, True) & "','" & Replace(sTag, "'", "''") & "'," & Val(cboLType.SelectedValue) & "," & Val(txtExt.Value) & "," & Val(txtValue.Value) & "," & Val(cGen.TrimQ(cboUOM.SelectedValue, False, True)) & ",'" & cGen.TrimQ(txtPatta.Text, False, True) & "') "
        Else
            ' The row is matched on txtSFNo.Tag, not sTag, and Val turns blank or non-numeric
            ' entries into 0.
            sQry = "Update Tbl_AReg Set SFNo = '" & cGen.TrimQ(txtSFNo.Text, False, True) & "', SubDiv = '" & cGen.TrimQ(txtSubDiv.Text, False, True) & "', SF_No = '" & Replace(sTag, "'", "''") & "', LType = " & Val(cboLType.SelectedValue) & ", Ext = " & Val(txtExt.Value) & ", Theervai = " & Val(txtValue.Value) & ", PattaNo = '" & cGen.TrimQ(txtPatta.Text, False, True) & "', UOM = " & Val(cGen.TrimQ(cboUOM.SelectedValue, False, True)) & " Where SF_No = '" & cGen.TrimQ(txtSFNo.Tag, False, True) & "' "
        End If

        ' A failure just ends the method, and the caller gets no result either way.
        If cDB.ExecuteQuery(sQry, CN) = False Then
            Exit Sub
        End If
    End Sub

    Private Function GetWaterRes() As String
        GetWaterRes = ""
        Dim sTemp As String = ""
        Dim sField As String = ""

        For i As Integer = 0 To grdStruct.RowCount - 1

            ' Column 2 text is followed by column 1 to three decimals only when it is above zero,
            ' so ("Well", 2) gives "Well 2.000".
            sField = Trim(grdStruct.Rows.Item(i).Cells(2).Value & " " & IIf(grdStruct.Rows.Item(i).Cells(1).Value > 0, FormatNumber(grdStruct.Rows.Item(i).Cells(1).Value, 3), ""))
            ' Empty fields are skipped, so no stray commas appear.
            GetWaterRes = GetWaterRes & IIf(GetWaterRes = "", sField, IIf(sField = "", "", ", " & sField))
        Next

    End Function

End Class
