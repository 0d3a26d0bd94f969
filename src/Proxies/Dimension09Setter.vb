''' <summary>
''' Assign stores the linear dimension as the last's DFrontalDistanceFromCentralAxis.
''' </summary>
Friend NotInheritable Class Dimension09Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DFrontalDistanceFromCentralAxis = value
    End Sub
End Class
