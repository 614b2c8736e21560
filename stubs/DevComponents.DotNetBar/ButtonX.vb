' Stand-in for DevComponents DotNetBar: ButtonX, built on the stock Button; Tooltip shows through a ToolTip.
Namespace DevComponents.DotNetBar

    Public Class ButtonX
        Inherits Button

        Private sTooltip As String = ""
        Private tipX As ToolTip

        Public Property ColorTable As eButtonColor = eButtonColor.Office2007WithBackground
        Public Property Style As eDotNetBarStyle = eDotNetBarStyle.Office2007

        Public Property Tooltip As String
            Get
                Return sTooltip
            End Get
            Set(value As String)
                sTooltip = value
                If tipX Is Nothing Then tipX = New ToolTip()
                tipX.SetToolTip(Me, value)
            End Set
        End Property

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso tipX IsNot Nothing Then tipX.Dispose() : tipX = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
