Option Compare Text
Public NotInheritable Class frmWelcome

    Private Sub frmWait_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblVer.Text = String.Format(lblVer.Text, cGen.AppVer)
        ' The end year is read from the clock on each load, so it follows the current year.
        lblCopy.Text = String.Format("© 2015-{0}, " + cGen.AppComp + ". All Rights Reserved.", Year(Now))

        Dim uLink As String = ReadSetting("website_link", "www.appvendor.example")
        If sServerLink = "" Then
            lblWeb.Text = Replace(uLink, "https://", "")
            lblWeb.Tag = ReadSetting("website_link", "https://www.appvendor.example")
        Else
            lblWeb.Text = Replace(sServerLink, "https://", "")
            lblWeb.Tag = sServerLink
        End If

        LoadVillInfo()
        SetWidth(Me, True, False, False)
    End Sub
    Sub LoadVillInfo()
        ' Built from shared District, Taluk, VillCode and VillNameWithCode values; calling it
        ' again refreshes the labels after they change.
        lblVill.Text = "khtl;lk; : " + District + ",  tl;lk; : " + Taluk + ",  fpuhkk; : " + VillCode + "." + VillNameWithCode
        lblFasli.Text = "Fasli-" + Fasli
    End Sub
    Private Sub frmWait_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        SetWidth(Me, True, False, False)
        mainPanel.Visible = True
        LoadConfig()
    End Sub

    Private Sub lblWeb_Click(sender As Object, e As EventArgs) Handles lblWeb.Click
        cGen.WebOpen(lblWeb.Tag)
    End Sub
    Private Sub lblWeb_MouseHover(sender As Object, e As EventArgs) Handles lblWeb.MouseHover
        lblWeb.ForeColor = Color.Yellow
    End Sub
    Private Sub lblWeb_MouseLeave(sender As Object, e As EventArgs) Handles lblWeb.MouseLeave
        lblWeb.ForeColor = Color.LavenderBlush
    End Sub

    Private Sub mainPanel_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub imgGreen_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub lblTrial_Click(sender As Object, e As EventArgs) Handles lblTrial.Click

    End Sub

    Private Sub lblVer_Click(sender As Object, e As EventArgs) Handles lblVer.Click

    End Sub
    Private Sub Comp_WebOpen()
        Dim uLink As String = ReadSetting("company_link", "")
        ' A blank company_link setting falls back to the built-in address.
        cGen.WebOpen(IIf(uLink = "", "https://www.appvendor.example", uLink))
    End Sub

    Private Sub lblCopy_Click(sender As Object, e As EventArgs) Handles lblCopy.Click
        Comp_WebOpen()
    End Sub

    Private Sub imgCompLogo_Click(sender As Object, e As EventArgs) Handles imgCompLogo.Click
        Comp_WebOpen()
    End Sub
End Class
