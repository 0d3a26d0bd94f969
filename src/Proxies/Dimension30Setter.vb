''' <summary>
''' Writes an AngularDimension into DAIm; Dimension30Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension30Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAIm = value
    End Sub
End Class
