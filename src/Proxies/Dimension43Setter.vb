''' <summary>
''' Writes a RadialDimension into DAnkleTopGirth; Dimension43Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension43Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DAnkleTopGirth = value
    End Sub
End Class
