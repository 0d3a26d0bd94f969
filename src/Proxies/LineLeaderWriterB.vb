''' <summary>
''' SetValue stores the curve in the DCAmpxy2 field of the given Last.
''' </summary>
Friend NotInheritable Class LineLeaderWriterB
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCAmpxy2 = value
    End Sub
End Class
