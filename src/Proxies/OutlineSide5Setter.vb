''' <summary>
''' Sets DCAlaxy2, the second of the DCAlaxy curves written by Side4 to Side6.
''' </summary>
Friend NotInheritable Class OutlineSide5Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCAlaxy2 = value
    End Sub
End Class
