''' <summary>
''' Assign stores the linear dimension as the last's DHeelSeatDrop.
''' </summary>
Friend NotInheritable Class Dimension16Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHeelSeatDrop = value
    End Sub
End Class
