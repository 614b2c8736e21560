Partial Class frmSettings
    Inherits Telerik.WinControls.UI.RadForm

End Class
