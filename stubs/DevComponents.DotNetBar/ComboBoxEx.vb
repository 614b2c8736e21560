' Stand-in for DevComponents DotNetBar: ComboBoxEx, built on the stock ComboBox, which draws its own items.
' DrawMode and ItemHeight that designer code sets are kept, not applied: the original draws the items itself,
' and the stock list under Mono shows no item text with a set ItemHeight.
Namespace DevComponents.DotNetBar.Controls

    Public Class ComboBoxEx
        Inherits ComboBox

        Public Property FocusHighlightEnabled As Boolean
        Public Property Style As eDotNetBarStyle = eDotNetBarStyle.Office2007
        Public Shadows Property DrawMode As DrawMode = DrawMode.Normal
        Public Shadows Property ItemHeight As Integer = 15

        ''' <summary>
        ''' As on .NET, a value is looked up in the bound list after conversion to the value member's type
        ''' (2 or 2.0 finds the Byte 2 of a TINYINT column); Mono's ListControl compares with Equals only.
        ''' </summary>
        Public Shadows Property SelectedValue As Object
            Get
                Return MyBase.SelectedValue
            End Get
            Set(value As Object)
                Dim oProp = If(DataManager Is Nothing OrElse ValueMember = "", Nothing, DataManager.GetItemProperties().Find(ValueMember, True))
                If oProp IsNot Nothing AndAlso TypeOf value Is IConvertible AndAlso TypeOf value IsNot DBNull Then
                    Try
                        value = Convert.ChangeType(value, If(Nullable.GetUnderlyingType(oProp.PropertyType), oProp.PropertyType))
                    Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                    End Try
                End If
                MyBase.SelectedValue = value
            End Set
        End Property
    End Class

End Namespace
