''' <summary>
''' Assign stores the linear dimension as the last's DCAStLength.
''' </summary>
Friend NotInheritable Class Dimension02Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAStLength = value
    End Sub
End Class
