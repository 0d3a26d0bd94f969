''' <summary>
''' Returns LateralGroove1Start of the given Insert as a Double.
''' </summary>
Friend NotInheritable Class LowerCutOffsetAccessor
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.LateralGroove1Start
    End Function
End Class
