Friend NotInheritable Class FootPlaneReader
    ' The insert's body, as InsertBrepReader reads it at the same place in CreateToeCrest.
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertBody
    End Function
End Class
