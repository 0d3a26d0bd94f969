''' <summary>
''' Provides two curve reads: GetTopCurve returns a last's CDp curve, and Get returns a bottom's
''' TopUCurve, both unchanged.
''' </summary>
Friend NotInheritable Class TopCurveReader
    Friend Shared Function GetTopCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CDp
    End Function
    Friend Shared Function [Get](b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.TopUCurve
    End Function
End Class
