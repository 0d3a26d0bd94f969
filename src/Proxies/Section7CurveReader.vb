Friend NotInheritable Class Section7CurveReader
    ''' <summary>
    ''' Returns the Insert's MmCS NurbsCurve, the property Section7CurveWriter assigns.
    ''' </summary>
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.MmCS
    End Function
End Class
