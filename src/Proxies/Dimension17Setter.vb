''' <summary>
''' Assign stores the linear dimension as the last's DCApxzCPp.
''' </summary>
Friend NotInheritable Class Dimension17Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCApxzCPp = value
    End Sub
End Class
