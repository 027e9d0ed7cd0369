''' <summary>
''' Complex number for the impedance calculations. A Double widens to a Complex with zero
''' imaginary part, so the operators below also take a Double on either side.
''' </summary>
Public Structure Complex

    Public Re As Double
    Public Im As Double

    Public Sub New(ByVal re As Double, ByVal im As Double)
        Me.Re = re
        Me.Im = im
    End Sub

    Public Shared Widening Operator CType(ByVal value As Double) As Complex
        Return New Complex(value, 0)
    End Operator

    Public Shared Operator +(ByVal a As Complex, ByVal b As Complex) As Complex
        Return New Complex(a.Re + b.Re, a.Im + b.Im)
    End Operator

    Public Shared Operator -(ByVal a As Complex, ByVal b As Complex) As Complex
        Return New Complex(a.Re - b.Re, a.Im - b.Im)
    End Operator

    Public Shared Operator *(ByVal a As Complex, ByVal b As Complex) As Complex
        Return New Complex(a.Re * b.Re - a.Im * b.Im, a.Re * b.Im + a.Im * b.Re)
    End Operator

    Public Shared Operator /(ByVal a As Complex, ByVal b As Complex) As Complex
        Dim den As Double = b.Re * b.Re + b.Im * b.Im
        Return New Complex((a.Re * b.Re + a.Im * b.Im) / den, (a.Im * b.Re - a.Re * b.Im) / den)
    End Operator

End Structure
