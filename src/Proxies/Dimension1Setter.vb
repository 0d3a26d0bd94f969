''' <summary>
''' SetValue stores the linear dimension as the insert's DA1CSCenterOffset.
''' </summary>
Friend NotInheritable Class Dimension1Setter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA1CSCenterOffset = value
    End Sub
End Class
