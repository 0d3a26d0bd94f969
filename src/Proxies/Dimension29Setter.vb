''' <summary>
''' Writes an AngularDimension into DAHl; Dimension29Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension29Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAHl = value
    End Sub
End Class
