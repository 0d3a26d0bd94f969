''' <summary>
''' Returns the SubD that the given Bottom's BodyMainSubD property gives.
''' </summary>
Friend NotInheritable Class uq
    Friend Shared Function ulx(o As Bottom) As Rhino.Geometry.SubD
        Return o.BodyMainSubD
    End Function
End Class
