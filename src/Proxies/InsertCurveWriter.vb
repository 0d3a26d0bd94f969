''' <summary>
''' Assigns the given NurbsCurve to the insert's TopEdge, the property that InsertCurveReader
''' returns.
''' </summary>
Friend NotInheritable Class InsertCurveWriter
    Friend Shared Sub Invoke(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.TopEdge = value
    End Sub
End Class
