''' <summary>
''' Returns the SupportToeCurves list of the given Bottom.
''' </summary>
Friend NotInheritable Class ContourCurvesReader
    Friend Shared Function GetContourCurves(b As Bottom) As List(Of Rhino.Geometry.NurbsCurve)
        Return b.SupportToeCurves
    End Function
End Class
