Friend NotInheritable Class Section6CurveReader
    ''' <summary>
    ''' Returns the Insert's MlCS NurbsCurve, the property Section6CurveWriter assigns.
    ''' </summary>
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.MlCS
    End Function
End Class
