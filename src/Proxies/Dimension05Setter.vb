''' <summary>
''' Assign stores the linear dimension as the last's DCAStForwardOffset.
''' </summary>
Friend NotInheritable Class Dimension05Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAStForwardOffset = value
    End Sub
End Class
