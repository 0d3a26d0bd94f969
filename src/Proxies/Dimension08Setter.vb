''' <summary>
''' Assign stores the linear dimension as the last's DThongGrooveWidth.
''' </summary>
Friend NotInheritable Class Dimension08Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DThongGrooveWidth = value
    End Sub
End Class
