''' <summary>
''' Writes an AngularDimension into DAMm; Dimension32Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension32Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAMm = value
    End Sub
End Class
