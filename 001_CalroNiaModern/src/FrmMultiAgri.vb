' Lets the user apply one bulk change to many patta records at once: the patta numbers come from
' the rows checked in FrmChittaDet's grid, plus any numbers or ranges typed in. Each field
' checkbox enables its frame through SetValue, and the Enabled state of those frames is what
' cmdSave_Click later reads. The save builds Update statements against Tbl_Patta and against the
' first owner row in Tbl_PattaNames, and may also insert or rename a Tbl_Vill record. With Option
' Compare Text, string comparisons in this file ignore case.
Option Compare Text

Imports System.ComponentModel
Imports DevComponents.DotNetBar.Controls
Imports Telerik.WinControls.UI

Public Class FrmMultiAgri

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pnlTop.BackColor = softBackColor
        pnlBottom.BackColor = softBackColor
    End Sub

    Private Sub FrmMultiAgri_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitData()
    End Sub

    Private Sub InitData()
        ' PM_Scheme is written as the index of this list, so "No" must stay at index 0 and "Yes"
        ' at index 1.
        With cboPM
            .Items.Clear()
            .Items.Add("No")
            .Items.Add("Yes")
            .SelectedIndex = 0
        End With

        ' Each list shows the description column and keeps the code column as its SelectedValue,
        ' which cmdSave_Click writes into the tables.
        cDB.SetComboList(CN, cboAgri, "Select * from Tbl_Agri Order By AIdx", "ADesc", "AIdx", False)
        cDB.SetComboList(CN, cboType, "Select * from Tbl_PattaType Order By PCode", "PattaType", "PCode", False)
        cDB.SetComboList(CN, cboCaste, "Select * from Tbl_Castte Order By CIdx", "Castte", "CIdx", False)
        cDB.SetComboList(CN, cboGender, "Select * from Tbl_Gender Order By GCode", "GDesc", "GCode", False)

        Dim sPattas As String = "", Sels As List(Of GridViewRowInfo)

        ' This reads the default instance of FrmChittaDet, so that form should already hold the
        ' grid whose checked rows pick the pattas.
        With FrmChittaDet
            Sels = GetCheckedRows(.grdChitta)
            For Each R As GridViewRowInfo In Sels
                ' The result is a comma-joined list, for example "12,15" for two checked rows.
                sPattas = sPattas & IIf(sPattas = "", "", ",") & cGen.TrimQ(R.Cells("PattaNo").Value, False, True)
            Next
        End With

        txtSelPattaNos.Text = sPattas
    End Sub

    ''' <summary>
    ''' Returns the patta list already formatted for an SQL IN clause. For example, with "12,15"
    ''' selected and "20-22, 7A" typed, sSel becomes "12,15,20,21,22,7A" and the result is
    ''' "12','15','20','21','22','7A". The caller then wraps it in ('...').
    ''' </summary>
    Private Function GetPattas() As String
        Dim sSel As String, ct() As String

        sSel = Trim(txtSelPattaNos.Text)

        ' Typed numbers are added only while chkPatta is ticked; otherwise only the grid selection
        ' is used.
        If chkPatta.Checked = True Then
            If Trim(txtPattaNos.Text) <> "" Then
                ct = Split(Trim(txtPattaNos.Text), ",")
                Dim t() As String
                Dim i As Integer, j As Integer, nFrom As Integer, nTo As Integer

                For i = 0 To ct.Length - 1
                    If Trim(ct(i)) <> "" Then
                        t = Split(ct(i), "-")
                        ' An entry is treated as a range only when both sides of the first "-"
                        ' parse as integers. Anything else, such as "5" or "a-b", is appended as
                        ' text with its apostrophes doubled. A part after a second "-" is ignored.
                        If t.Length <= 1 OrElse Not Integer.TryParse(Trim(t(0)), nFrom) OrElse Not Integer.TryParse(Trim(t(1)), nTo) Then
                            sSel = sSel & IIf(sSel = "", "", ",") & Replace(Trim(ct(i)), "'", "''")
                        Else
                            ' If nFrom is greater than nTo, this loop does not run, so a reversed
                            ' range like "9-3" adds nothing.
                            For j = nFrom To nTo
                                sSel = sSel & IIf(sSel = "", "", ",") & j
                            Next
                        End If
                    End If
                Next
            End If
        End If

        GetPattas = Replace(sSel, ",", "','")
    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' The village fields are checked only when fraVill is enabled, which SetValue allows only
        ' for Agri index 2 with chkAgri ticked.
        If fraVill.Enabled = True Then
            If txtVillCode.Value = 0 Then
                Msg("Please Enter Village Code to Proceed !", False, "", True)
                txtVillCode.Focus()
                Exit Sub
            End If

            If Trim(txtVillName.Text) = "" Then
                Msg("Please Enter Village Name to Proceed !", False, "", True)
                txtVillName.Focus()
                Exit Sub
            End If
        End If

        Dim sSql As String, sExeSql As String, sPattas As String, sWhere As String = ""

        ' sWhere collects the comma-separated SET assignments first, and the WHERE clause is
        ' appended to it at the end.
        sSql = "Update Tbl_Patta Set "
        sPattas = GetPattas()
        Dim bFlgChanged As Boolean = False

        If chkAgri.Checked = True Then
            bFlgChanged = True
            sWhere = " AgriCode = " & Val(cboAgri.SelectedValue.ToString)
        End If

        If chkType.Checked = True Then
            bFlgChanged = True
            sWhere = sWhere & IIf(sWhere = "", "", ",") & "PattaType = " & Val(cboType.SelectedValue.ToString)
        End If

        If chkPM.Checked = True Then
            bFlgChanged = True
            sWhere = sWhere & IIf(sWhere = "", "", ",") & "PM_Scheme = " & cboPM.SelectedIndex
        End If

        ' Tbl_Patta is updated only when at least one of its fields was chosen. If that update
        ' fails, the method stops before any change to Tbl_PattaNames.
        If sWhere <> "" Then
            sWhere = sWhere & " Where PattaNo IN ('" & sPattas & "') "
            If Not cDB.ExecuteQuery(sSql & sWhere, CN) Then
                Exit Sub
            End If
        End If

        sSql = "Update Tbl_PattaNames Set "
        sWhere = ""

        If chkCaste.Checked = True Then
            bFlgChanged = True
            sWhere = " CasteCode = " & Val(cboCaste.SelectedValue.ToString)
        End If

        If chkGender.Checked = True Then
            bFlgChanged = True
            sWhere = sWhere & IIf(sWhere = "", "", ",") & " GenCode = " & Val(cboGender.SelectedValue.ToString)
        End If

        ' An enabled village frame counts as a change, and the new VillCode goes to the same
        ' Tbl_PattaNames rows.
        If fraVill.Enabled = True Then
            bFlgChanged = True
            sWhere = sWhere & IIf(sWhere = "", "", ",") & " VillCode = " & txtVillCode.Value

            ' Tbl_Vill is written only when the code differs from the global VillCode. An existing
            ' code gets a rename, and a new code is inserted with the global Taluk and District.
            If txtVillCode.Value <> Val(VillCode) Then
                Dim sVillSql As String = ""

                If Not cDB.RecFound("Select * from Tbl_Vill Where VillCode = '" & txtVillCode.Value & "' ", CN) Then
                    sVillSql = "Insert Into Tbl_Vill (VillCode,Village,Taluk,District) Values('" & txtVillCode.Value & "','" & cGen.TrimQ(txtVillName.Text, False, True) & "','" & Taluk & "','" & District & "') "
                Else
                    sVillSql = "Update Tbl_Vill Set Village = '" & cGen.TrimQ(txtVillName.Text, False, True) & "' Where VillCode = '" & txtVillCode.Value & "' "
                End If
                If Not cDB.ExecuteQuery(sVillSql, CN) Then
                    Exit Sub
                End If
            End If
        End If

        If sWhere <> "" Then
            ' SlNo = 1 limits the name-level changes to the first name row of each selected patta.
            sWhere = sWhere & " Where SlNo = 1 And PattaNo IN ('" & sPattas & "') "
            If Not cDB.ExecuteQuery(sSql & sWhere, CN) Then
                Exit Sub
            End If
        End If

        ' chkPatta alone does not set the flag, so choosing only patta numbers ends with the
        ' prompt in the Else branch.
        If bFlgChanged = True Then
            TamilMsg("cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", MessageBoxButtons.OK, "")

            ' This runs over the whole table, not just the selected pattas: any row where either
            ' code is 9 gets both codes set to 9.
            sExeSql = "Update Tbl_PattaNames Set GenCode = 9, CasteCode = 9 Where (GenCode = 9) or (CasteCode = 9) "
            If Not cDB.ExecuteQuery(sExeSql, CN) Then
                Exit Sub
            End If

            ' Concatenating '' makes a Null RelationName compare equal to '', so both Null and
            ' blank names get RelCode 0.
            sExeSql = "Update Tbl_PattaNames Set RelCode = 0 Where RelationName & '' = '' "
            If Not cDB.ExecuteQuery(sExeSql, CN) Then
                Exit Sub
            End If
        Else
            Msg("Please select any filter to Update ! ", False, "", True)
        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmMultiAgri_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub chkPatta_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) Handles chkPatta.ToggleStateChanged
        SetValue()
    End Sub

    ''' <summary>
    ''' Every checkbox handler and the Agri combo route here, so all frame states are recomputed
    ''' together from the current selections.
    ''' </summary>
    Private Sub SetValue()
        fraPattaNos.Enabled = chkPatta.Checked
        fraAgri.Enabled = chkAgri.Checked
        fraType.Enabled = chkType.Checked
        fraCaste.Enabled = chkCaste.Checked
        fraGender.Enabled = chkGender.Checked
        fraPM.Enabled = chkPM.Checked
        fraVill.Enabled = cboAgri.SelectedIndex = 2 And chkAgri.Checked
    End Sub

    Private Sub chkAgri_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) Handles chkAgri.ToggleStateChanged
        SetValue()
    End Sub

    Private Sub chkType_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) Handles chkType.ToggleStateChanged
        SetValue()
    End Sub

    Private Sub chkCaste_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) Handles chkCaste.ToggleStateChanged
        SetValue()
    End Sub

    Private Sub chkGender_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) Handles chkGender.ToggleStateChanged
        SetValue()
    End Sub

    Private Sub cboAgri_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAgri.SelectedIndexChanged
        SetValue()
    End Sub

    Private Sub txtVillCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVillCode.LostFocus
        ' Re-entering the current VillCode clears both fields, so the current village cannot be
        ' chosen as the target.
        If txtVillCode.Value = Val(VillCode) Then
            txtVillName.Text = ""
            txtVillCode.Value = 0
        End If

        ' The name is looked up only when it is still blank, so a name the user typed is kept and
        ' later saved as a rename.
        If Trim(txtVillName.Text) = "" Then
            If txtVillCode.Value > 0 Then
                txtVillName.Text = cDB.GetValueAt(CN, "Select Village from Tbl_Vill Where VillCode = '" & txtVillCode.Value & "' ", "")
            End If
        End If
    End Sub

    Private Sub txtVillCode_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVillCode.ValueChanged
    End Sub

    Private Sub btnVill_Click(sender As Object, e As EventArgs) Handles btnVill.Click
        GetKeyValue(txtVillName)
    End Sub

    Private Sub txtVillName_TextChanged(sender As Object, e As EventArgs) Handles txtVillName.TextChanged

    End Sub

    Private Sub txtVillName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVillName.KeyDown
        ' F6 in the village name box triggers the same lookup as the button.
        If e.KeyCode = Keys.F6 Then btnVill.PerformClick()
    End Sub

    Private Sub fraVill_Click(sender As Object, e As EventArgs) Handles fraVill.Click

    End Sub

    Private Sub LabelX3_Click(sender As Object, e As EventArgs) Handles LabelX3.Click

    End Sub

    Private Sub chkPM_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles chkPM.ToggleStateChanged
        SetValue()
    End Sub
End Class
