''' <summary>
''' Returns the MedialMidwayCurve NurbsCurve of the given Bottom.
''' </summary>
Friend NotInheritable Class SecondaryCurveReader
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.MedialMidwayCurve
    End Function
End Class
