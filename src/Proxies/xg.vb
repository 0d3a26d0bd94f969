''' <summary>
''' Stores the given SubD into the given Bottom's BodyMainSubD property.
''' </summary>
Friend NotInheritable Class xg
    Friend Shared Sub urd(o As Bottom, value As Rhino.Geometry.SubD)
        o.BodyMainSubD = value
    End Sub
End Class
