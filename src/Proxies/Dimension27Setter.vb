''' <summary>
''' Writes an AngularDimension into DAPTcTm; Dimension27Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension27Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAPTcTm = value
    End Sub
End Class
