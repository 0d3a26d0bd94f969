Friend NotInheritable Class gdf
    ''' <summary>
    ''' Returns the DHContactCSlAngle AngularDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahcq(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DHContactCSlAngle
    End Function
End Class
