''' <summary>
''' Writes an AngularDimension into DAMl; Dimension33Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension33Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAMl = value
    End Sub
End Class
