''' <summary>
''' Converts a Decimal to the nearest Double; for example, 2.5D becomes 2.5.
''' </summary>
Friend NotInheritable Class ScaleValueConverter
    Friend Shared Function Convert(ByVal value As Decimal) As Double
        Return CDbl(value)
    End Function
End Class
