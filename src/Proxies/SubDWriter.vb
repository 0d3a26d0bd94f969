''' <summary>
''' Stores the given SubD into the Insert's InsertTopSubD property.
''' </summary>
Friend NotInheritable Class SubDWriter
    Friend Shared Sub SetSubD(o As Insert, value As Rhino.Geometry.SubD)
        o.InsertTopSubD = value
    End Sub
End Class
