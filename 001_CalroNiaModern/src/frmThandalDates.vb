Option Compare Text

Imports Telerik.WinControls.UI

''' <summary>
''' The irusal (remittance) dates, Tbl_Thandal_Mst: one row per date, keyed by TNo, which the bills
''' (Tbl_Thandal_Det.T_No) point at. frmBills and FrmRecp list these dates.
''' </summary>
Public Class frmThandalDates

    ' TNo of the rows read from the table, and of the read rows the user deleted.
    Private lstSaved As New List(Of Integer)
    Private lstDeleted As New List(Of Integer)

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        pnlTop.BackColor = softBackColor
        pnlBottom.BackColor = softBackColor
        dtDate.Value = Date.Today
    End Sub

    Private Sub frmThandalDates_Load(sender As Object, e As EventArgs) Handles Me.Load
        GetDet()
    End Sub

    Private Sub frmThandalDates_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The next menu click then opens a fresh form.
        Me.Dispose()
    End Sub

    Private Sub GetDet()
        Dim dt As DataTable = cDB.FillData("Select TNo, TDate, Remitted, Tot_Amt from Tbl_Thandal_Mst Order by TDate ASC, TNo ASC", CN, True)

        lstSaved.Clear()
        lstDeleted.Clear()
        grdDet.Rows.Clear()
        If dt Is Nothing Then Exit Sub

        For i As Integer = 0 To dt.Rows.Count - 1
            Dim gRow As GridViewRowInfo = grdDet.Rows.AddNew()
            gRow.Cells("colTNo").Value = CInt(dt.Rows(i)("TNo"))
            If Not IsDBNull(dt.Rows(i)("TDate")) Then gRow.Cells("colTDate").Value = CDate(dt.Rows(i)("TDate")).Date
            gRow.Cells("colRemitted").Value = Not IsDBNull(dt.Rows(i)("Remitted")) AndAlso CBool(dt.Rows(i)("Remitted"))
            gRow.Cells("colTotAmt").Value = Val(cGen.TrimQ(dt.Rows(i)("Tot_Amt"), False, True))
            lstSaved.Add(CInt(dt.Rows(i)("TNo")))
        Next
        If grdDet.Rows.Count > 0 Then grdDet.CurrentRow = grdDet.Rows(0)
    End Sub

    ''' <summary>The rows still shown (deleted rows are hidden until the save).</summary>
    Private Function ShownRows() As List(Of GridViewRowInfo)
        Dim lRows As New List(Of GridViewRowInfo)
        For Each gRow As GridViewRowInfo In grdDet.Rows
            If gRow.IsVisible Then lRows.Add(gRow)
        Next
        Return lRows
    End Function

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Dim iNext As Integer = 0

        For Each gRow As GridViewRowInfo In grdDet.Rows
            iNext = Math.Max(iNext, CInt(Val(cGen.TrimQ(gRow.Cells("colTNo").Value, False, True))))
        Next
        For Each iNo As Integer In lstDeleted
            iNext = Math.Max(iNext, iNo)
        Next
        ' TNo is a Byte in the table.
        If iNext >= 255 Then
            Msg("No more Irusal Dates can be added !", False, "", True)
            Exit Sub
        End If

        Dim nRow As GridViewRowInfo = grdDet.Rows.AddNew()
        nRow.Cells("colTNo").Value = iNext + 1
        nRow.Cells("colTDate").Value = dtDate.Value.Date
        nRow.Cells("colRemitted").Value = False
        nRow.Cells("colTotAmt").Value = 0
        grdDet.CurrentRow = nRow
    End Sub

    Private Sub cmdDel_Click(sender As Object, e As EventArgs) Handles cmdDel.Click
        If grdDet.CurrentRow Is Nothing OrElse grdDet.CurrentRow.Index < 0 Then Exit Sub
        Dim iNo As Integer = CInt(Val(cGen.TrimQ(grdDet.CurrentRow.Cells("colTNo").Value, False, True)))

        ' Bills point at the date by its number; a date with bills is kept.
        If lstSaved.Contains(iNo) AndAlso cDB.RecFound("Select * from Tbl_Thandal_Det Where T_No = " & iNo, CN) Then
            Msg("Bills are entered for this Irusal Date !" & vbCrLf & "It cannot be deleted.", False, "", True)
            Exit Sub
        End If
        If MsgBox("Are you sure to Delete ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, cGen.AppName) = MsgBoxResult.No Then Exit Sub

        If lstSaved.Contains(iNo) Then lstDeleted.Add(iNo)
        grdDet.CurrentRow.IsVisible = False
    End Sub

    Private Function SaveValidate() As Boolean
        Dim lDates As New List(Of Date)
        For Each gRow As GridViewRowInfo In ShownRows()
            Dim oDate As Object = gRow.Cells("colTDate").Value
            If oDate Is Nothing OrElse IsDBNull(oDate) OrElse Not IsDate(oDate) Then
                Msg("Please enter the Irusal Date !", False, "", True)
                grdDet.CurrentRow = gRow
                Return False
            End If
            If lDates.Contains(CDate(oDate).Date) Then
                Msg("The Irusal Date " & Format(CDate(oDate), "dd/MM/yyyy") & " is entered twice !", False, "", True)
                grdDet.CurrentRow = gRow
                Return False
            End If
            lDates.Add(CDate(oDate).Date)
        Next
        Return True
    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        grdDet.EndEdit()
        If Not SaveValidate() Then Exit Sub

        For Each iNo As Integer In lstDeleted
            If Not RunParamSQL("Delete from Tbl_Thandal_Mst Where TNo = ?", iNo) Then Exit Sub
        Next

        For Each gRow As GridViewRowInfo In ShownRows()
            Dim iNo As Integer = CInt(Val(cGen.TrimQ(gRow.Cells("colTNo").Value, False, True)))
            ' Dates go in as the text the database keeps them in.
            Dim sDate As String = Format(CDate(gRow.Cells("colTDate").Value), "yyyy-MM-dd 00:00:00")
            Dim blnRemitted As Boolean = Not IsDBNull(gRow.Cells("colRemitted").Value) AndAlso CBool(gRow.Cells("colRemitted").Value)
            Dim dAmt As Double = Val(cGen.TrimQ(gRow.Cells("colTotAmt").Value, False, True))

            If lstSaved.Contains(iNo) Then
                If Not RunParamSQL("Update Tbl_Thandal_Mst Set TDate = ?, Remitted = ?, Tot_Amt = ? Where TNo = ?", sDate, blnRemitted, dAmt, iNo) Then Exit Sub
                ' The bills keep a copy of their date (frmBills joins on it).
                If Not RunParamSQL("Update Tbl_Thandal_Det Set T_Date = ? Where T_No = ?", sDate, iNo) Then Exit Sub
            Else
                ' VillNo 0: the dates serve every village of the database.
                If Not RunParamSQL("Insert into Tbl_Thandal_Mst (TNo, TDate, Remitted, Tot_Amt, VillNo) Values (?, ?, ?, ?, 0)", iNo, sDate, blnRemitted, dAmt) Then Exit Sub
            End If
        Next

        GetDet()
        TamilMsg("cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", MessageBoxButtons.OK, "")
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

End Class
