''' <summary>
''' Returns LateralGroove1Length of the given Insert as a Double.
''' </summary>
Friend NotInheritable Class LowerLengthAccessor
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.LateralGroove1Length
    End Function
End Class
