''' <summary>
''' Writes an AngularDimension into DAIl; Dimension31Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension31Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAIl = value
    End Sub
End Class
