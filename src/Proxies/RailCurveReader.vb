''' <summary>
''' Exposes the CDp property of the Last, a NurbsCurve, through the single method wia.
''' </summary>
Friend NotInheritable Class RailCurveReader
    Friend Shared Function wia(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CDp
    End Function
End Class
