''' <summary>
''' Stores the given SubD into the given Insert's InsertTopSubD property.
''' </summary>
Friend NotInheritable Class qp
    Friend Shared Sub udv(o As Insert, value As Rhino.Geometry.SubD)
        o.InsertTopSubD = value
    End Sub
End Class
