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

        ''' <summary>
        ''' Mono ends a modal form as soon as the button hands it its DialogResult, before the Click handlers
        ''' have run (on Windows the modal loop lets them finish first): here the handlers run first.
        ''' </summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            Dim dr As DialogResult = DialogResult
            If dr = Windows.Forms.DialogResult.None Then MyBase.OnClick(e) : Return
            DialogResult = Windows.Forms.DialogResult.None
            Try
                MyBase.OnClick(e)
            Finally
                DialogResult = dr
            End Try
            Dim frm As Form = FindForm()
            If frm IsNot Nothing AndAlso Not frm.IsDisposed AndAlso frm.Modal Then frm.DialogResult = dr
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso tipX IsNot Nothing Then tipX.Dispose() : tipX = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
