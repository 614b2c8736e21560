Imports Telerik.WinControls.UI
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Public Class FrmRainFall

#Region "Initialize"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        panelBottom.BackColor = modGen.softBackColor
    End Sub
#End Region

    Private Sub btnRemKeys_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemKeys.Click
        modGen.GetKeyValue(txtRem)
    End Sub

    ''' <summary>
    ''' Every change of the selected date reloads that day's record, so the two text boxes always
    ''' reflect the date now shown.
    ''' </summary>
    Private Sub dtMonth_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtMonth.SelectionChanged
        LoadRainFall()
    End Sub

    Private Sub btnDesc_Click(sender As Object, e As EventArgs) Handles btnDesc.Click
        modGen.GetKeyValue(txtDesc)
    End Sub

    ''' <summary>
    ''' Looks up the Tbl_Rain row whose RainDate matches the selected date. A found row fills both
    ''' boxes, and no row clears them.
    ''' </summary>
    Private Sub LoadRainFall()
        Try
            Dim vSql As String = ""
            vSql = "Select * from Tbl_Rain Where RainDate = " & cGen.TrimD(CStr(dtMonth.SelectedDate), True, False)
            Dim dr As DataRow = Nothing
            dr = cDB.GetRowValueAt(vSql, CN)
            If dr IsNot Nothing Then
                txtRem.Text = cGen.TrimQ(dr("Remarks"), False, True)
                txtDesc.Text = cGen.TrimQ(dr("RainDesc"), False, True)
            Else
                txtRem.Text = ""
                txtDesc.Text = ""
            End If
            dr = Nothing
        Catch ex As Exception
            modGen.Msg(ex.Message, False, "", True)
        End Try
        ' These lines run even when the lookup throws. The description can be edited only on the
        ' 25th of a month: 25 March makes it writable and enables its button, while 24 March locks
        ' both.
        txtDesc.ReadOnly = Not (dtMonth.SelectedDate.Day = 25)
        btnDesc.Enabled = (dtMonth.SelectedDate.Day = 25)
        txtRem.Focus()
    End Sub
    Private Sub FrmRainFall_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Me.Dispose()
    End Sub

    Private Sub FrmRainFall_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtMonth.SelectedDate = Date.Today
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        SaveRainFall()
    End Sub

    ''' <summary>
    ''' Saving replaces rather than updates: the row for the date is deleted, then a fresh row is
    ''' inserted.
    ''' </summary>
    Private Sub SaveRainFall()
        Dim vSql As String = ""
        vSql = "Delete From Tbl_Rain " &
               "Where RainDate = " & cGen.TrimD(CStr(dtMonth.SelectedDate), True, False)
        ' If the delete fails, the insert is skipped, so the confirmation message appears only
        ' after both statements succeed.
        If cDB.ExecuteQuery(vSql, CN) = False Then Exit Sub
        ' Single quotes are doubled so that text such as it's is stored as the literal 'it''s'
        ' without ending the SQL string early.
        vSql = "Insert Into Tbl_Rain (RainDate,Remarks,RainDesc) " &
                "Values(" & cGen.TrimD(CStr(dtMonth.SelectedDate), True, False) & ",'" & Replace(Trim(txtRem.Text), "'", "''") & "','" & Replace(Trim(txtDesc.Text), "'", "''") & "') "
        If cDB.ExecuteQuery(vSql, CN) = False Then Exit Sub
        modGen.TamilMsg("cA;fs; jfty; gjpag;gl;Ls;sJ. ed;wp ...", MessageBoxButtons.OK, "")
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
