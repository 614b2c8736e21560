Partial Class FrmMain
    Inherits DevComponents.DotNetBar.Office2007Form

End Class
