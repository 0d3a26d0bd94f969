''' <summary>
''' Assign stores the linear dimension as the last's DHeelHeight.
''' </summary>
Friend NotInheritable Class Dimension07Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHeelHeight = value
    End Sub
End Class
