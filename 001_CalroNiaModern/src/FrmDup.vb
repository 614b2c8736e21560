' Shows OnlineData rows whose survey number also appears in OnlineData_Dup, and lets the user
' delete the selected row from OnlineData. Loading fills the grid through GetDet, a cell click
' decides whether Delete is enabled, and a successful delete calls GetDet again.
Option Compare Text

Imports Telerik.WinControls.UI
Imports System.Windows.Forms

Public Class FrmDup

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pnlTitle.BackColor = softBackColor
    End Sub

    Private Sub FrmDup_Load(sender As Object, e As EventArgs) Handles Me.Load
        GetDet()
    End Sub

    Private Sub GetDet()
        Dim sSql As String = "Select IDX, E_SF_No As SF_No, E_Ext  As Ext, E_Theervai As Theervai, E_PattaNo as PattaNo, E_PattaName As PattaName from OnlineData A Inner Join OnlineData_Dup B on A.E_SF_No = B.SF_No_Dup "
        LoadDet(grdDet, sSql, "IDX, SF_No, Ext, Theervai, PattaNo, PattaName", "E_PattaName", 0, True, True)

        ' Hides Delete when the join returns no rows.
        btnDel.Visible = grdDet.RowCount > 0
    End Sub

    Private Sub grdDet_CellClick(sender As Object, e As GridViewCellEventArgs) Handles grdDet.CellClick
        If e.RowIndex < 0 Then Exit Sub

        Dim sSF_No As String = cGen.TrimQ(grdDet.CurrentRow.Cells("SF_No").Value, False, True)
        ' Delete is enabled only when the clicked row has a non-blank survey number.
        btnDel.Enabled = sSF_No <> ""
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        If grdDet.CurrentRow.Index < 0 Then Exit Sub
        If grdDet.RowCount = 0 Then Exit Sub

        Dim sIDX As String = cGen.TrimQ(grdDet.CurrentRow.Cells("IDX").Value, False, True)

        ' Val turns the IDX text into a number, so non-numeric text becomes 0.
        Dim sSql As String = "Delete from OnlineData Where IDX = " & Val(sIDX)
        If cDB.ExecuteQuery(sSql, CN) Then
            Msg("Duplicate Entry of IDX - " & Val(sIDX) & " Deleted Successfully !", False, "", True)
            ' Reloading after a delete also hides the button once no rows remain.
            GetDet()
        End If

    End Sub

    Private Sub grdDet_Click(sender As Object, e As EventArgs) Handles grdDet.Click

    End Sub


    Private Sub grdDet_UserDeletedRow(sender As Object, e As GridViewRowEventArgs) Handles grdDet.UserDeletedRow
        ' This handler runs no database delete; it only keeps the button's visibility in step with
        ' the grid.
        btnDel.Visible = grdDet.RowCount > 0
    End Sub

End Class
