''' <summary>
''' Assign stores the linear dimension as the last's DOTc.
''' </summary>
Friend NotInheritable Class Dimension14Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DOTc = value
    End Sub
End Class
