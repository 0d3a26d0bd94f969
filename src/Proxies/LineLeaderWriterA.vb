''' <summary>
''' SetValue stores the curve in the DCAmpxy1 field of the given Last.
''' </summary>
Friend NotInheritable Class LineLeaderWriterA
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCAmpxy1 = value
    End Sub
End Class
