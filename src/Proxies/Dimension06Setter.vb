''' <summary>
''' Assign stores the linear dimension as the last's DCAStMedialOffset.
''' </summary>
Friend NotInheritable Class Dimension06Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAStMedialOffset = value
    End Sub
End Class
