' Stand-in for DevComponents DotNetBar: LabelX, built on the stock Label (text centred vertically, TextAlignment sets the horizontal place).
Namespace DevComponents.DotNetBar

    Public Class LabelX
        Inherits Label

        Private eAlign As StringAlignment = StringAlignment.Near

        Public Sub New()
            TextAlign = ContentAlignment.MiddleLeft
        End Sub

        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        ''' <summary>
        ''' Only stored in this stub; DevComponents wraps the text over lines when this is True.
        ''' </summary>
        Public Property WordWrap As Boolean

        Public Property TextAlignment As StringAlignment
            Get
                Return eAlign
            End Get
            Set(value As StringAlignment)
                eAlign = value
                Select Case value
                    Case StringAlignment.Center : TextAlign = ContentAlignment.MiddleCenter
                    Case StringAlignment.Far : TextAlign = ContentAlignment.MiddleRight
                    Case Else : TextAlign = ContentAlignment.MiddleLeft
                End Select
            End Set
        End Property
    End Class

End Namespace
