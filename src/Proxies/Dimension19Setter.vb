''' <summary>
''' Assign stores the linear dimension as the last's DCApmCPp.
''' </summary>
Friend NotInheritable Class Dimension19Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCApmCPp = value
    End Sub
End Class
