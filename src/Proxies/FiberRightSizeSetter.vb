''' <summary>
''' Assigns a Double to an Insert's HCSlAngle, which FiberRightSizeSource reads back.
''' </summary>
Friend NotInheritable Class FiberRightSizeSetter
    Friend Shared Sub Apply(o As Insert, value As Double)
        o.HCSlAngle = value
    End Sub
End Class
