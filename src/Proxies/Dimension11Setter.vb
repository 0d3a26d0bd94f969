''' <summary>
''' Assign stores the linear dimension as the last's DHeelSeatlength.
''' </summary>
Friend NotInheritable Class Dimension11Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHeelSeatlength = value
    End Sub
End Class
