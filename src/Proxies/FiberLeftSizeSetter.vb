''' <summary>
''' Assigns a Double to an Insert's HCSmAngle, which FiberLeftSizeSource reads back.
''' </summary>
Friend NotInheritable Class FiberLeftSizeSetter
    Friend Shared Sub Apply(o As Insert, value As Double)
        o.HCSmAngle = value
    End Sub
End Class
