''' <summary>
''' Returns an Insert's HCSlAngle value as a Double, unchanged.
''' </summary>
Friend NotInheritable Class FiberRightSizeSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HCSlAngle
    End Function
End Class
