''' <summary>
''' Returns the Insert's DHCSlAngle angular dimension exactly as the property yields it.
''' </summary>
Friend NotInheritable Class ged
    Friend Shared Function ahem(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DHCSlAngle
    End Function
End Class
