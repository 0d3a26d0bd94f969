''' <summary>
''' Assign stores the linear dimension as the last's DOIc.
''' </summary>
Friend NotInheritable Class Dimension15Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DOIc = value
    End Sub
End Class
