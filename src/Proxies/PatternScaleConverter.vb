''' <summary>
''' CInt rounds halves to even: 2.5 becomes 2, 3.5 becomes 4; out-of-range values throw.
''' </summary>
Friend NotInheritable Class PatternScaleConverter
    Friend Shared Function Convert(ByVal value As Decimal) As Integer
        Return CInt(value)
    End Function
End Class
