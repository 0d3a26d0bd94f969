''' <summary>
''' Stores a Brep into the Insert's InsertBody, which FootPlaneReader.GetPlane returns.
''' </summary>
Friend NotInheritable Class FootHoleSetter
    Friend Shared Sub SetHoleBrep(o As Insert, value As Rhino.Geometry.Brep)
        o.InsertBody = value
    End Sub
End Class
