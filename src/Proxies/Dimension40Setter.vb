''' <summary>
''' Writes a RadialDimension into DInstepGirth; Dimension40Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension40Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DInstepGirth = value
    End Sub
End Class
