''' <summary>
''' SetValue stores the curve in the DCAmpxy3 field of the given Last.
''' </summary>
Friend NotInheritable Class LineLeaderWriterC
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCAmpxy3 = value
    End Sub
End Class
