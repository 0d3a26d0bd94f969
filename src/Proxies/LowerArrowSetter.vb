''' <summary>
''' Apply stores the dimension in DHCSmHeight of the given Insert.
''' </summary>
Friend NotInheritable Class LowerArrowSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DHCSmHeight = value
    End Sub
End Class
