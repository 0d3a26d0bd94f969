''' <summary>
''' Invoke and GetCurve both return the insert's TopEdge NurbsCurve, which InsertCurveWriter.Invoke
''' assigns.
''' </summary>
Friend NotInheritable Class InsertCurveReader
    Friend Shared Function Invoke(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TopEdge
    End Function
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TopEdge
    End Function
End Class
