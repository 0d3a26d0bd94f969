''' <summary>
''' Returns the Hcxy Point3d of the given Last as the property yields it.
''' </summary>
Friend NotInheritable Class HeelPointReader
    Friend Shared Function GetHeelPoint(l As Last) As Rhino.Geometry.Point3d
        Return l.Hcxy
    End Function
End Class
