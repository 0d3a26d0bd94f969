''' <summary>
''' Assign stores the linear dimension as the last's DOHc.
''' </summary>
Friend NotInheritable Class Dimension13Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DOHc = value
    End Sub
End Class
