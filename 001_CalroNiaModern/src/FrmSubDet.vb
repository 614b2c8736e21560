' Edits up to 50 pairs of survey number and area held in the current row of frmChittaa.grdName,
' where columns coll1 to coll100 alternate number and area. On load, the survey-number dropdown is
' filled with SF_No values from Tbl_Adangal for the patta number in txtName.Tag, and ClearGrid is
' called with 50 before LoadVal copies the stored pairs into grdCrops. OK rewrites every pair cell
' from the grid, and Cancel closes without writing.
Option Compare Text
Imports System.ComponentModel
Imports Telerik.WinControls.UI

Public Class FrmSubDet
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        pnlTop.BackColor = softBackColor
        pnlBottom.BackColor = softBackColor

    End Sub

    Private Sub FrmSubDet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetDet()
    End Sub

    Private Sub GetDet()
        Dim [cStr] As String = " ", strPattaNo As String = ""
        Dim cSFNo As New List(Of String)
        Dim colSFNo As GridViewComboBoxColumn
        colSFNo = grdCrops.Columns("colSFNo")
        ' Single quotes in the patta number are doubled so the value stays one SQL string literal.
        strPattaNo = "Select SF_No from Tbl_Adangal Where PattaNo = '" & Replace(Trim(txtName.Tag), "'", "''") & "' "
        Dim dt As DataTable = Nothing
        dt = cDB.FillData(strPattaNo, CN, True)
        For intR As Integer = 0 To dt.Rows.Count - 1
            cSFNo.Add(dt.Rows(intR)("SF_No"))
        Next
        ' cSFNo is always a new list, so an empty query result gives the dropdown an empty list.
        If cSFNo IsNot Nothing Then colSFNo.DataSource = cSFNo
        ClearGrid(grdCrops, 50)
        LoadVal()
    End Sub

    Private Sub LoadVal()
        Dim dblAres As Double = 0, cCol As Byte = 1, cCurrSF As String = ""

        With frmChittaa.grdName
            For intC As Byte = 1 To 50
                ' Pair n sits in coll(2n-1) and coll(2n); for the third pair, cCol is 5, so coll5
                ' holds the number and coll6 the area.
                cCurrSF = Trim(.CurrentRow.Cells("coll" & cCol).Value)

                If cCurrSF <> "" Then
                    ' LoadVal writes to grid rows 0 to 49, so grdCrops must already have 50 rows.
                    grdCrops.Rows(intC - 1).Cells(0).Value = cCurrSF
                    dblAres = Val(.CurrentRow.Cells("coll" & (cCol + 1)).Value)
                    grdCrops.Rows(intC - 1).Cells(1).Value = dblAres
                End If
                cCol = cCol + 2

            Next
        End With
    End Sub

    Private Sub grdCrops_Click(sender As Object, e As EventArgs) Handles grdCrops.Click

    End Sub

    Private Sub grdCrops_UserAddingRow(sender As Object, e As Telerik.WinControls.UI.GridViewRowCancelEventArgs) Handles grdCrops.UserAddingRow
        ' The cap of 50 rows matches the 50 pairs that the 100 columns can hold.
        e.Cancel = (grdCrops.RowCount >= 50)
    End Sub

    Private Sub txtPatta_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmSubDet_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim intCurrCol As Byte = 1, cCurrSFNo As String = "", dblArea As Double = 0
        With frmChittaa.grdName
            ' All 100 cells are blanked first, so pairs removed in the dialog do not remain in the
            ' row.
            For intC As Byte = 1 To 100
                .CurrentRow.Cells("coll" & intC).Value = ""
            Next
            For intG As Byte = 0 To grdCrops.Rows.Count - 1
                cCurrSFNo = Trim(grdCrops.Rows(intG).Cells(0).Value)

                ' Rows with a blank survey number are skipped, so the pairs below them move up.
                If cCurrSFNo = "" Then Continue For
                .CurrentRow.Cells("coll" & intCurrCol).Value = cCurrSFNo
                dblArea = Val(grdCrops.Rows(intG).Cells(1).Value)
                .CurrentRow.Cells("coll" & (intCurrCol + 1)).Value = dblArea
                intCurrCol = intCurrCol + 2
            Next
        End With
        Me.Close()
    End Sub

    Private Sub grdCrops_UserDeletedRow(sender As Object, e As Telerik.WinControls.UI.GridViewRowEventArgs) Handles grdCrops.UserDeletedRow

    End Sub
End Class
