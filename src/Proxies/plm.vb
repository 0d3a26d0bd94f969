''' <summary>
''' Returns the NurbsCurve that the Bottom's PosteriorMedialBorder property gives.
''' </summary>
Friend NotInheritable Class plm
    Friend Shared Function azsp(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.PosteriorMedialBorder
    End Function
End Class
