''' <summary>
''' Writes an AngularDimension into DAPOMf; Dimension26Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension26Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAPOMf = value
    End Sub
End Class
