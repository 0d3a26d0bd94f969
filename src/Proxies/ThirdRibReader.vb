''' <summary>
''' Returns a Bottom's MedialMidwayCurve NURBS curve, as stored.
''' </summary>
Friend NotInheritable Class ThirdRibReader
    Friend Shared Function GetThirdRib(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.MedialMidwayCurve
    End Function
End Class
