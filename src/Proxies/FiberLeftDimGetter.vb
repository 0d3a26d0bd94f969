''' <summary>
''' Returns the angular dimension held in an Insert's DHCSmAngle property.
''' </summary>
Friend NotInheritable Class FiberLeftDimGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DHCSmAngle
    End Function
End Class
