''' <summary>
''' Assign stores the linear dimension as the last's DSagittalDistanceFromMPJ1S.
''' </summary>
Friend NotInheritable Class Dimension10Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSagittalDistanceFromMPJ1S = value
    End Sub
End Class
