''' <summary>
''' Sets DCAlaxy1, the first of the DCAlaxy curves written by Side4 to Side6.
''' </summary>
Friend NotInheritable Class OutlineSide4Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCAlaxy1 = value
    End Sub
End Class
