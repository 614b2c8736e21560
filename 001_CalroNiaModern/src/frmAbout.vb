Option Compare Text

Imports lanbeTra
Imports Microsoft.Win32

''' <summary>
''' About box and licence window. About (the caller hides the three licence buttons) shows the
''' program's name, version and copyright. Licence: Request shows this machine's Activation Code
''' and sends it to the licence server; Receive stores the key the user types in Tbl_Vill.LicenseCode,
''' which frmConfig.CheckLicense checks when the village is opened next; Register stores the user
''' name and e-mail in the registry values CheckLicense reads.
''' </summary>
Public Class frmAbout

    ' CheckLicense's registry key of the user details.
    Private ReadOnly sRegPath As String = "SOFTWARE\" & cGen.AppComp & "\" & cGen.AppName & "\Settings"

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        pnlTop.BackColor = softBackColor
        pnlBottom.BackColor = softBackColor
    End Sub

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblName.Text = cGen.AppName
        lblVer.Text = String.Format(lblVer.Text, cGen.AppVer)
        lblCopy.Text = String.Format("© 2015-{0}, " + cGen.AppComp + ". All Rights Reserved.", Year(Now))

        Try
            Using vKey As RegistryKey = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Default).OpenSubKey(sRegPath)
                If vKey IsNot Nothing Then
                    txtUser.Text = cGen.TrimQ(vKey.GetValue("User"), False, True)
                    txtMail.Text = cGen.TrimQ(vKey.GetValue("EMail"), False, True)
                End If
            End Using
        Catch ex As Exception
            ' No user details yet: the boxes stay empty.
        End Try
    End Sub

    Private Sub frmAbout_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The About box: the caller has hidden the licence buttons, so the licence details go too.
        If Not cmdReqLic.Visible AndAlso pnlLic.Visible Then
            pnlLic.Visible = False
            Me.ClientSize = New Size(ClientSize.Width, ClientSize.Height - pnlLic.Height)
        End If
    End Sub

    Private Sub frmAbout_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposed, so the next opening starts with every button shown again.
        Me.Dispose()
    End Sub

    Private Sub cmdReqLic_Click(sender As Object, e As EventArgs) Handles cmdReqLic.Click
        ' The Activation Code CheckLicense makes for this village.
        Dim CL As New clsLic
        CL.AddSecretKey = Val(VillCode) & IIf(Val(VillNo) > 0, Val(VillNo), "") & "|" & Val(Fasli) & "|" & TalukE & "|Modern|" & Val(FullVer)
        txtCode.Text = CL.GetActivationCode
        If txtCode.Text = "" Then
            MsgErr("Activation Code could not be generated on this Computer !", "")
            Exit Sub
        End If

        ' The request is the licence record of this code with no key yet.
        Try
            Dim client As New FireSharp.FirebaseClient(New FireSharp.Config.FirebaseConfig With {
                .AuthSecret = "YOUR_FIREBASE_AUTH_SECRET", .BasePath = "https://license-server.example/"})
            Dim dtL As New LicInfo With {.fasli = Fasli, .userName = Trim(txtUser.Text), .eMail = Trim(txtMail.Text),
                .uDistrict = DistrictE, .uTaluk = TalukE, .uVillage = VillNameE, .uVillcode = VillCode, .uVillno = CStr(VillNo)}
            Dim sRes As FireSharp.Response.SetResponse = client.Set(Of LicInfo)("LicenseInfo/" & Fasli & "/" & txtCode.Text, dtL)
            ' The server answers a stored record with its data; "null" or nothing means it was not taken.
            If sRes Is Nothing OrElse sRes.Body = "null" OrElse String.IsNullOrEmpty(sRes.Body) Then
                MsgErr("License Server did not accept the Request !" & vbNewLine & vbNewLine &
                       "Please send the Activation Code to the Software Publisher.", "")
            Else
                Msg("License Request sent !" & vbNewLine & "The License Key will be sent to you.", True, "", True)
            End If
        Catch ex As Exception
            MsgErr(ex.Message)
        End Try
    End Sub

    Private Sub cmdRecvLic_Click(sender As Object, e As EventArgs) Handles cmdRecvLic.Click
        If Trim(txtKey.Text) = "" Then
            Msg("Please enter the License Key !", False, "", True)
            txtKey.Focus()
            Exit Sub
        End If
        If RunParamSQL("Update Tbl_Vill Set LicenseCode = ? Where VillCode = ? and VillNo = ?", Trim(txtKey.Text), VillCode, CInt(Val(VillNo))) Then
            Msg("License Key saved !" & vbNewLine & "It is checked when the Village is opened next.", True, "", True)
        End If
    End Sub

    Private Sub cmdReg_Click(sender As Object, e As EventArgs) Handles cmdReg.Click
        If Trim(txtUser.Text) = "" Then
            Msg("Please enter the User Name !", False, "", True)
            txtUser.Focus()
            Exit Sub
        End If
        If Not cGen.ValidateEmail(Trim(txtMail.Text)) Then
            Msg("Please enter a valid E-Mail !", False, "", True)
            txtMail.Focus()
            Exit Sub
        End If
        Try
            Using vKey As RegistryKey = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Default).CreateSubKey(sRegPath)
                vKey.SetValue("User", Trim(txtUser.Text))
                vKey.SetValue("EMail", Trim(txtMail.Text))
            End Using
            Msg("User Registered !", True, "", True)
        Catch ex As Exception
            MsgErr(ex.Message)
        End Try
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

End Class
