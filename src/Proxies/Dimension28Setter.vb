''' <summary>
''' Writes an AngularDimension into DAHm; Dimension28Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension28Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAHm = value
    End Sub
End Class
