''' <summary>
''' Returns a Last's CBL curve; Get and GetOuterCurve give the same result.
''' </summary>
Friend NotInheritable Class OuterCurveReader
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CBL
    End Function
    Friend Shared Function GetOuterCurve(l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CBL
    End Function
End Class
