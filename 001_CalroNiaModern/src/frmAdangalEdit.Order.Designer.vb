Partial Class frmAdangalEdit
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents pnlBottom As Panel
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents panelRight As Panel
    Friend WithEvents grdOrder As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnDown As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnUp As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnlRight As Panel
    Friend WithEvents lblOthers As Label
    Friend WithEvents pnlOrd As Panel
    Friend WithEvents grdMem As Telerik.WinControls.UI.RadGridView
    Friend WithEvents pageAdangal As Telerik.WinControls.UI.RadPageView
    Friend WithEvents pgOwner As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents pgOrder As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents grdCrops As Telerik.WinControls.UI.RadGridView
    Friend WithEvents cmdNew As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cboVillName As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtWaterAres As DevComponents.Editors.DoubleInput
    Friend WithEvents btnSrch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtWaterRes As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnLType As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtSFNo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtPatta As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblBogam As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cboClass As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSubDiv As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtValue As DevComponents.Editors.DoubleInput
    Friend WithEvents cboUOM As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cboLType As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRem As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents panelLeft As Panel
    Friend WithEvents lblTitle As Label
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtExt As DevComponents.Editors.DoubleInput
End Class
