''' <summary>
''' Assign stores the linear dimension as the last's DCApxzCPa.
''' </summary>
Friend NotInheritable Class Dimension18Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCApxzCPa = value
    End Sub
End Class
