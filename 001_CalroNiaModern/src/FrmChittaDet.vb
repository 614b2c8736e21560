Option Compare Text

Imports Telerik.WinControls
Imports Telerik.WinControls.UI

''' <summary>
''' Chitta, Account 10(1): the owners of every patta of the village (imported Chitta), one row per
''' owner. From here the Chitta PDF of the chosen pattas is exported (frmWait "chittaexp"), the
''' Agri Census details of the ticked pattas are set (FrmMultiAgri) and one patta's Chitta is
''' edited (frmChittaa). With "Ticked Pattas" cleared the grid selects cells, and the export takes
''' the rows of the selected cells instead of the ticked ones.
''' </summary>
Public Class FrmChittaDet

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        pnlTop.BackColor = softBackColor
    End Sub

    Private Sub FrmChittaDet_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetWidth(Me, False, False, False)
        GetDet()
    End Sub

    Private Sub GetDet()
        Dim sSQL As String = "Select Patta_No, PattaNo, OwnerNames, Gender, Tot_Ext from " &
                             IIf(chkNatham.Checked, "QryChitta_OnlineN", "QryChitta_Online") & " Order by Patta_No, OrdNo"
        Dim dt As DataTable = cDB.FillData(sSQL, CN, True)

        MousePointer(1)
        grdChitta.Rows.Clear()
        If dt IsNot Nothing Then
            For i As Integer = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    grdChitta.Rows.Add(False, CLng(Val(cGen.TrimQ(.Item("Patta_No"), False, True))), cGen.TrimQ(.Item("PattaNo"), False, True),
                                       cGen.TrimQ(.Item("OwnerNames"), False, True), cGen.TrimQ(.Item("Gender"), False, True),
                                       Val(cGen.TrimQ(.Item("Tot_Ext"), False, True)))
                End With
            Next
        End If
        MousePointer(0)
    End Sub

    ''' <summary>The ticked rows, or in cell-select mode the selected cells, chosen for the export the way frmWait takes them.</summary>
    Private Function ChosenRows() As Integer
        If grdChitta.SelectionMode = GridViewSelectionMode.CellSelect Then Return grdChitta.SelectedCells.Count
        Return GetCheckedRows(grdChitta).Count
    End Function

    Private Sub chkNatham_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles chkNatham.ToggleStateChanged
        ' Natham pattas are not in the patta tables that the editors write.
        btnEdit.Enabled = Not chkNatham.Checked
        btnAgri.Enabled = Not chkNatham.Checked
        GetDet()
    End Sub

    Private Sub chkTicked_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles chkTicked.ToggleStateChanged
        grdChitta.SelectionMode = IIf(chkTicked.Checked, GridViewSelectionMode.FullRowSelect, GridViewSelectionMode.CellSelect)
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        GetDet()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click, grdChitta.CellDoubleClick
        If grdChitta.CurrentRow Is Nothing OrElse grdChitta.CurrentRow.Index < 0 OrElse chkNatham.Checked Then Exit Sub
        frmChittaa.txtPatta.Text = cGen.TrimQ(grdChitta.CurrentRow.Cells("PattaNo").Value, False, True)
        frmChittaa.GetDet()
        frmChittaa.ShowDialog()
    End Sub

    Private Sub btnAgri_Click(sender As Object, e As EventArgs) Handles btnAgri.Click
        If GetCheckedRows(grdChitta).Count = 0 Then
            Msg("Please tick the Pattas to continue !", False, "", True)
            Exit Sub
        End If
        FrmMultiAgri.ShowDialog()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        If ChosenRows() = 0 Then
            Msg("Please " & IIf(chkTicked.Checked, "tick", "select") & " the Pattas to Export !", False, "", True)
            Exit Sub
        End If

        ' The PDF is written over, so an open copy must be closed first.
        Dim sPDF As String = cGen.AppPath & "Exported\" & TalukE & "\" & VillCode & "\" & IIf(VillNo > 0, VillNo & "-", "") & Fasli & "-Vill-Chitta.PDF"
        If New lanbeTra.clsFileOP().FileInUse(sPDF) Then
            Msg("Please close the PDF File in Use and Try again !", False, "", True)
            Exit Sub
        End If

        frmWait.sTask = "chittaexp"
        frmWait.blnNatham = chkNatham.Checked
        frmWait.ShowDialog()
    End Sub

    Private Sub grdChitta_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdChitta.CellFormatting
        Static fntName As New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        ' Names kept in the legacy encoding are shown in the Diamond font, Unicode names as they are.
        If e.Column.Name = "OwnerNames" AndAlso Not cGen.IsUnicode(e.CellElement.Text) Then
            e.CellElement.Font = fntName
        Else
            e.CellElement.ResetValue(VisualElement.FontProperty, ValueResetFlags.Local)
        End If
    End Sub

    Private Sub grdChitta_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles grdChitta.ViewCellFormatting
        Static fntName As New Font(New FontFamily("Diamond"), 9, FontStyle.Regular)
        If TypeOf e.CellElement Is GridHeaderCellElement Then
            Select Case e.Column.Name
                Case "Patta_No", "OwnerNames", "Tot_Ext"
                    e.CellElement.Font = fntName
            End Select
        End If
    End Sub

End Class
