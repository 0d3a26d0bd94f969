''' <summary>
''' Writes an AngularDimension into DATm; Dimension34Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension34Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DATm = value
    End Sub
End Class
