Option Compare Text

Public Class FrmMultiDelete
    ''' <summary>
    ''' Selects the delete run by BG1_DoWork: empty runs AdangalDelete, "A" runs ARegDelete, "B"
    ''' runs BMemo_Delete, and any other value deletes nothing before the form closes.
    ''' </summary>
    Public sTag As String = ""
    ''' <summary>
    ''' When True, ARegDelete uses OnlineDataN instead of OnlineData and skips the follow-on
    ''' AdangalDelete.
    ''' </summary>
    Public blnNatham As Boolean = False
    ''' <summary>
    ''' Comma-separated SF numbers, possibly quoted, spliced as-is into every IN (...) clause below.
    ''' </summary>
    Public strSFNo As String = ""

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pnlBottom.BackColor = softBackColor
    End Sub

    Private Sub FrmMultiDelete_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If strSFNo <> "" Then
            ' The text box shows the list without quotes (e.g. '12','13' becomes 12,13), while Tag
            ' keeps the original for the queries.
            txtSFNo.Text = Replace(strSFNo, "'", "")
            txtSFNo.Tag = strSFNo
        Else
            Exit Sub
        End If
    End Sub
    Private Sub FrmMultiDelete_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Ignores repeat clicks while a delete is already running on the worker.
        If BG1.IsBusy Then Exit Sub
        BG1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs six deletes in order and stops at the first one ExecuteQuery reports as failed, leaving
    ''' blnAdangalDeleted False; deletes that already ran are not undone here.
    ''' </summary>
    Private Sub AdangalDelete(Optional blnMsg As Boolean = True)
        Dim StrQry1 As String = ""
        blnAdangalDeleted = False
        StrQry1 = "Delete from Tbl_Adangal_CropNew Where SF_No In (" & Me.txtSFNo.Tag & ") "
        If Not cDB.ExecuteQuery(StrQry1, CN) Then
            Exit Sub
        End If
        StrQry1 = "Delete from Tbl_Struct_Det Where SF_N In (" & Me.txtSFNo.Tag & ") "
        If Not cDB.ExecuteQuery(StrQry1, CN) Then
            Exit Sub
        End If
        StrQry1 = "Delete from Tbl_BMemo Where SFNo In (" & Me.txtSFNo.Tag & ") "
        If Not cDB.ExecuteQuery(StrQry1, CN) Then
            Exit Sub
        End If
        StrQry1 = "Delete from Tbl_Enc_Det Where SF_N In (" & Me.txtSFNo.Tag & ") "
        If Not cDB.ExecuteQuery(StrQry1, CN) Then
            Exit Sub
        End If
        StrQry1 = "Delete from Tbl_AdangalNew Where SF_No In (" & Me.txtSFNo.Tag & ") "
        If Not cDB.ExecuteQuery(StrQry1, CN) Then
            Exit Sub
        End If
        StrQry1 = "Delete from Tbl_Adangal Where SF_No In (" & Me.txtSFNo.Tag & ") "
        If Not cDB.ExecuteQuery(StrQry1, CN) Then
            Exit Sub
        End If
        blnAdangalDeleted = True
        ' This runs on the BackgroundWorker thread, so the message box is marshalled to the UI
        ' thread with Invoke.
        If blnMsg Then Invoke(Sub() TamilMsg("cA;fs; jfty; ePf;fg;gl;lJ ...", MessageBoxButtons.OK, ""))
    End Sub
    ''' <summary>
    ''' Deletes from the same first four tables as AdangalDelete but leaves Tbl_AdangalNew and
    ''' Tbl_Adangal untouched.
    ''' </summary>
    Private Sub BMemo_Delete(Optional blnMsg As Boolean = True)
        Dim StrQry1 As String = ""
        blnBMemoDeleted = False
        StrQry1 = "Delete from Tbl_Adangal_CropNew Where SF_No In (" & Me.txtSFNo.Tag & ") "
        If Not cDB.ExecuteQuery(StrQry1, CN) Then
            Exit Sub
        End If
        StrQry1 = "Delete from Tbl_Struct_Det Where SF_N In (" & Me.txtSFNo.Tag & ") "
        If Not cDB.ExecuteQuery(StrQry1, CN) Then
            Exit Sub
        End If
        StrQry1 = "Delete from Tbl_BMemo Where SFNo In (" & Me.txtSFNo.Tag & ") "
        If Not cDB.ExecuteQuery(StrQry1, CN) Then
            Exit Sub
        End If
        StrQry1 = "Delete from Tbl_Enc_Det Where SF_N In (" & Me.txtSFNo.Tag & ") "
        If Not cDB.ExecuteQuery(StrQry1, CN) Then
            Exit Sub
        End If
        blnBMemoDeleted = True
        If blnMsg Then Invoke(Sub() TamilMsg("cA;fs; jfty; ePf;fg;gl;lJ ...", MessageBoxButtons.OK, ""))
    End Sub

    Private Sub ARegDelete()
        Dim StrQry1 As String = ""
        blnARegDeleted = False
        Dim tblN As String = IIf(blnNatham = True, "OnlineDataN", "OnlineData")
        StrQry1 = "Delete from " & tblN & " Where E_SF_No In (" & Me.txtSFNo.Tag & ") "
        If Not cDB.ExecuteQuery(StrQry1, CN) Then
            Exit Sub
        End If
        ' Passing False suppresses AdangalDelete's own message, so only the one below is shown.
        If Not blnNatham Then
            AdangalDelete(False)
            If Not blnAdangalDeleted Then Exit Sub
        End If
        blnARegDeleted = True
        ' Reached only when every delete succeeded.
        Invoke(Sub() TamilMsg("cA;fs; jfty; ePf;fg;gl;lJ ...", MessageBoxButtons.OK, ""))
    End Sub

    Private Sub txtSFNo_TextChanged(sender As Object, e As EventArgs) Handles txtSFNo.TextChanged
        ' Whitespace-only text keeps the button disabled.
        If Trim(txtSFNo.Text) <> "" Then
            cmdSave.Enabled = True
        Else
            cmdSave.Enabled = False
        End If
    End Sub

    Private Sub BG1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BG1.DoWork

        If sTag = "" Then
            AdangalDelete()
        ElseIf sTag = "A" Then
            ARegDelete()
        ElseIf sTag = "B" Then
            BMemo_Delete()
        End If
    End Sub

    ''' <summary>
    ''' A thrown exception shows its message and keeps the form open. A delete that ExecuteQuery
    ''' reports as failed raises no error here, so the form still closes.
    ''' </summary>
    Private Sub BG1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BG1.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MsgErr(e.Error.Message, "")
            Exit Sub
        End If
        Me.Close()
    End Sub
End Class
