' Stand-in for DevComponents Editors: DoubleInput, a decimal-number input built on the stock TextBox (see NumericInputBase).
Namespace DevComponents.Editors

    Public Class DoubleInput
        Inherits NumericInputBase

        Public Sub New()
            MyBase.New(False, Double.MinValue, Double.MaxValue)
        End Sub

        Public Property Value As Double
            Get
                Return Number
            End Get
            Set(value As Double)
                Number = value
            End Set
        End Property

        Public Property MinValue As Double
            Get
                Return NumberMin
            End Get
            Set(value As Double)
                NumberMin = value
            End Set
        End Property

        Public Property MaxValue As Double
            Get
                Return NumberMax
            End Get
            Set(value As Double)
                NumberMax = value
            End Set
        End Property

        Public Property Increment As Double
            Get
                Return NumberStep
            End Get
            Set(value As Double)
                NumberStep = value
            End Set
        End Property
    End Class

End Namespace
