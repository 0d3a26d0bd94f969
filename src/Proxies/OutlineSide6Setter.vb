''' <summary>
''' Sets DCAlaxy3, the last of the DCAlaxy curves written by Side4 to Side6.
''' </summary>
Friend NotInheritable Class OutlineSide6Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCAlaxy3 = value
    End Sub
End Class
