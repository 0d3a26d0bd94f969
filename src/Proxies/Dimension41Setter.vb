''' <summary>
''' Writes a RadialDimension into DWaistGirth; Dimension41Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension41Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DWaistGirth = value
    End Sub
End Class
