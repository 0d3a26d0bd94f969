''' <summary>
''' Converts a boxed value with Visual Basic rules, so Nothing gives 0 and an unconvertible value
''' throws.
''' </summary>
Friend NotInheritable Class ObjectToDouble
    Friend Shared Function Convert(value As Object) As Double
        Return CompilerServices.Conversions.ToDouble(value)
    End Function
End Class
