''' <summary>
''' Plain container of string fields, each starting as an empty string except uBlocked, which starts
''' at "0", so no property begins as Nothing.
''' </summary>
Public Class LicInfo
    Public Property fasli As String = ""
    Public Property eMail As String = ""
    Public Property licKey As String = ""
    Public Property userName As String = ""
    Public Property uDistrict As String = ""
    Public Property uTaluk As String = ""
    Public Property uVillage As String = ""
    Public Property uVillcode As String = ""
    Public Property uVillno As String = ""
    Public Property uBlocked As String = "0"
End Class
