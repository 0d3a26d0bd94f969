''' <summary>
''' Returns the Plane held in an Insert's HProfileLocalPlane property.
''' </summary>
Friend NotInheritable Class InsertPlaneSource
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.HProfileLocalPlane
    End Function
End Class
