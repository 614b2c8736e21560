' Dialog where the user picks which Adangal formats to export and sets the print X/Y offsets. Load
' reads the SingleAdangal preference into lblInfo.Tag as "1" or "0", and the OK handler reads that
' tag to decide whether at least one format must be checked. The check boxes and survey number
' boxes are interlocked by their event handlers. OK and Cancel set DialogResult and hide the form
' rather than closing it, so the caller can still read the choices.
Option Compare Text

Imports CalroNia.Modern.modGen


Public Class FrmAdangalExport
    ''' <summary>
    ''' Characters accepted by both survey number boxes: letters, digits, comma, hyphen and
    ''' asterisk. Typed keys and pasted text are both checked against this set.
    ''' </summary>
    Private ReadOnly ValidChars As String = _
     "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789,-*"

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pnlTop.BackColor = modGen.softBackColor
        pnlBottom.BackColor = modGen.softBackColor
    End Sub


    Private Sub FrmAdangalExport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTrial.Visible = Not blnLicensed

        lblInfo.Text = "mlA;fy; Bju;e;bjLf;ft[k;"
        Dim r As DataRow = Nothing
        Dim sSQL As String

        sSQL = "Select * from Tbl_Pref Where PIDx  = 1"
        r = cDB.GetRowValueAt(sSQL, CN)
        ' If no preference row is found, Tag keeps whatever value it already had.
        If Not r Is Nothing Then
            lblInfo.Tag = IIf(r("SingleAdangal"), "1", "0")
        End If
        r = Nothing

        ' Mobile export can only be chosen when licensed. Unlicensed runs also show the trial
        ' label.
        chkMobile.Enabled = blnLicensed

        ' Offsets default to 530 and 800 when the INI has no entry. They are written back only on
        ' OK, so Cancel keeps the previous values.
        txtX.Value = cIni.IniRead(sINI, "Print", "X", "530")
        txtY.Value = cIni.IniRead(sINI, "Print", "Y", "800")
    End Sub


    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' The warning appears only when Nanchai is chosen without Mobile and some Nanchai rows
        ' (LType 2, G_No above 0) have SrcID 0. Answering No unchecks Nanchai and keeps the dialog
        ' open.
        If chkNanchai.Checked And Not chkMobile.Checked Then
            If cDB.RecFound("Select * from Tbl_Adangal Where G_No > 0 and LType = 2 and SrcID = 0", CN) Then
                If MsgBox("Source has not been set for some Nanchai Survey Nos !" & vbCrLf & _
                          "Do you wish to Continue ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, cGen.AppName) = MsgBoxResult.No Then
                    chkNanchai.Checked = False
                    Exit Sub
                End If
            End If
        End If
        ' With the single-Adangal preference on, no format check box is required.
        If lblInfo.Tag <> "1" Then
            If Not chkPunchai.Checked And Not chkNanchai.Checked And Not chkPorom.Checked Then
                Msg("Select atleast any one of Adangal Format to Export !", False,, True)
                Exit Sub
            End If
        End If

        cIni.IniSave(sINI, "Print", "X", txtX.Value)
        cIni.IniSave(sINI, "Print", "Y", txtY.Value)
        ' Hide instead of Close keeps the controls alive for the caller once ShowDialog returns.
        DialogResult = Windows.Forms.DialogResult.OK
        Hide()
    End Sub


    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Hide()
    End Sub


    Private Sub txtPunchai_TextChanged(sender As Object, e As EventArgs) Handles txtPunchai.TextChanged
        ' Setting Text raises TextChanged again with the filtered value. A non-empty Punchai list
        ' unchecks and locks Nanchai, so both lists cannot be filled at once.
        txtPunchai.Text = cGen.OnlySFNo(txtPunchai.Text)

        If Trim(txtPunchai.Text) <> "" Then
            chkNanchai.Checked = False
            chkNanchai.Enabled = False
        Else
            chkNanchai.Enabled = True
        End If
    End Sub


    Private Sub txtNanchai_TextChanged(sender As Object, e As EventArgs) Handles txtNanchai.TextChanged
        txtNanchai.Text = cGen.OnlySFNo(txtNanchai.Text)

        If Trim(txtNanchai.Text) <> "" Then
            chkPunchai.Checked = False
            chkPunchai.Enabled = False
        Else
            chkPunchai.Enabled = True
        End If
    End Sub


    Private Sub txtPunchai_LostFocus(sender As Object, e As EventArgs) Handles txtPunchai.LostFocus
        ' A trailing comma means an unfinished list. For example, "12,15," triggers the warning
        ' and focus returns to the box.
        If Strings.Right(Trim(txtPunchai.Text), 1) = "," Then
            Msg("Missing Survey Nos in Punchai. Please Check !!!", False,, True)
            txtPunchai.Focus()
        End If
    End Sub


    Private Sub txtNanchai_LostFocus(sender As Object, e As EventArgs) Handles txtNanchai.LostFocus
        If Strings.Right(Trim(txtNanchai.Text), 1) = "," Then
            Msg("Missing Survey Nos in Nanchai. Please Check !!!", False,, True)
            txtNanchai.Focus()
        End If
    End Sub


    Private Sub chkPunchai_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkPunchai.ToggleStateChanged
        ' Manavari follows Punchai: it is checked and enabled only while Punchai is checked.
        If blnLicensed Then txtPunchai.Enabled = (chkPunchai.Checked)
        chkManavari.Checked = chkPunchai.Checked
        chkManavari.Enabled = chkPunchai.Checked
    End Sub


    Private Sub chkNanchai_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkNanchai.ToggleStateChanged
        If blnLicensed Then txtNanchai.Enabled = (chkNanchai.Checked)
    End Sub


    Private Sub chkMobile_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkMobile.ToggleStateChanged
        ' Checking Mobile selects all four formats and locks them, then empties both survey lists.
        ' Unchecking clears and unlocks all four formats.
        chkPunchai.Checked = chkMobile.Checked
        chkManavari.Checked = chkMobile.Checked
        chkNanchai.Checked = chkMobile.Checked
        chkPorom.Checked = chkMobile.Checked
        chkPunchai.Enabled = Not (chkMobile.Checked)
        chkManavari.Enabled = Not (chkMobile.Checked)
        chkNanchai.Enabled = Not (chkMobile.Checked)
        chkPorom.Enabled = Not (chkMobile.Checked)
        If chkMobile.Checked Then
            txtNanchai.Text = ""
            txtNanchai.Enabled = False
            txtPunchai.Text = ""
            txtPunchai.Enabled = False
        End If
    End Sub


    Private Sub txtPunchai_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPunchai.KeyPress

        ' Enter, Backspace and Delete always pass. Ctrl+V is blocked unless every clipboard
        ' character is in ValidChars, so "12,14-A" pastes but "12;14" does not. Any other key is
        ' dropped when it is not in ValidChars.
        Select Case e.KeyChar
            Case Convert.ToChar(Keys.Enter) ' Pass Enter key.
            Case Convert.ToChar(Keys.Back) ' Pass Backspace key.
            Case ChrW(127) ' Pass Delete key.
            Case ChrW(22) ' Pass Control-V.
                e.Handled = Not _
                 System.Windows.Forms.Clipboard.GetText().All(Function(c) ValidChars.Contains(c))
            Case Else
                e.Handled = ValidChars.IndexOf(e.KeyChar) <= -1
        End Select

    End Sub


    Private Sub txtNanchai_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNanchai.KeyPress

        ' Same key rules as the Punchai box.
        Select Case e.KeyChar
            Case Convert.ToChar(Keys.Enter) ' Pass Enter key.
            Case Convert.ToChar(Keys.Back) ' Pass Backspace key.
            Case ChrW(127) ' Pass Delete key.
            Case ChrW(22) ' Pass Control-V.
                e.Handled = Not _
                 System.Windows.Forms.Clipboard.GetText().All(Function(c) ValidChars.Contains(c))
            Case Else
                e.Handled = ValidChars.IndexOf(e.KeyChar) <= -1
        End Select

    End Sub

    Private Sub radC_Expanded(sender As Object, e As EventArgs) Handles radC.Expanded

    End Sub


    Private Sub pnlBottom_Paint(sender As Object, e As PaintEventArgs) Handles pnlBottom.Paint

    End Sub
End Class
