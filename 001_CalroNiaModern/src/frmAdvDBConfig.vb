''' <summary>
''' The advanced database configuration window. Nothing in the program opens it; CloseAllForms
''' closes it, with the other village windows, before another village is loaded.
''' </summary>
Public Class frmAdvDBConfig

End Class
