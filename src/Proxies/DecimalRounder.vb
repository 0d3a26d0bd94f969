''' <summary>
''' Rounds half to even, so Round(2.345D, 2) gives 2.34; digits must lie between 0 and 28.
''' </summary>
Friend NotInheritable Class DecimalRounder
    Friend Shared Function Round(ByVal value As Decimal, ByVal digits As Integer) As Decimal
        Return Math.Round(value, digits)
    End Function
End Class
