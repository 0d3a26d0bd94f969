''' <summary>
''' Writes a RadialDimension into DArchGirth; Dimension42Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension42Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DArchGirth = value
    End Sub
End Class
