''' <summary>
''' Writes the passed curve into the Insert's DMlCSl2 property unchanged.
''' </summary>
Friend NotInheritable Class gjp
    Friend Shared Sub ahpg(o As Insert, value As Rhino.Geometry.Curve)
        o.DMlCSl2 = value
    End Sub
End Class
