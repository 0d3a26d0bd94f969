''' <summary>
''' Writes a RadialDimension into DBallGirth; Dimension39Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension39Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DBallGirth = value
    End Sub
End Class
