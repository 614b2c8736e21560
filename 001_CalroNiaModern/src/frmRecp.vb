Public Class FrmRecp


    Public blnBMemo As Boolean = False

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pnlTop.BackColor = softBackColor
        ' Set after InitializeComponent so it replaces the designer's panel colour.
        pnlBottom.BackColor = softBackColor

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmRecp_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Collections are listed in TNo order, not by date.
        cDB.SetComboList(CN, cboDate, "Select TDate, TNo from Tbl_Thandal_Mst Order By TNo", "TDate", "TNo", False)

    End Sub
End Class
