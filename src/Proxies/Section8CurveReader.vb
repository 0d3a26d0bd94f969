Friend NotInheritable Class Section8CurveReader
    ''' <summary>
    ''' Returns the Insert's TCS NurbsCurve, the property Section8CurveWriter assigns.
    ''' </summary>
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TCS
    End Function
End Class
