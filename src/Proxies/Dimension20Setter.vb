''' <summary>
''' Assign stores the linear dimension as the last's DCApmCPa.
''' </summary>
Friend NotInheritable Class Dimension20Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCApmCPa = value
    End Sub
End Class
