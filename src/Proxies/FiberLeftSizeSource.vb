''' <summary>
''' Returns an Insert's HCSmAngle value as a Double, unchanged.
''' </summary>
Friend NotInheritable Class FiberLeftSizeSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HCSmAngle
    End Function
End Class
