''' <summary>
''' Assign stores the linear dimension as the last's DHeelWidth.
''' </summary>
Friend NotInheritable Class Dimension01Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHeelWidth = value
    End Sub
End Class
