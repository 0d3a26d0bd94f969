''' <summary>
''' Returns the angular dimension held in an Insert's DHCSlAngle property.
''' </summary>
Friend NotInheritable Class FiberRightDimGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DHCSlAngle
    End Function
End Class
