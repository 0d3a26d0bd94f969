''' <summary>
''' Reads the Bottom's LateralQuadrantCurve. GetValue, Read and GetSecondRib all return that same
''' curve without changing the Bottom.
''' </summary>
Friend NotInheritable Class SurfaceReader
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.LateralQuadrantCurve
    End Function
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.LateralQuadrantCurve
    End Function
    Friend Shared Function GetSecondRib(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.LateralQuadrantCurve
    End Function
End Class
