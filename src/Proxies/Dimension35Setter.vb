''' <summary>
''' Writes a RadialDimension into DFunctionalLength, read by Dimension35Getter.
''' </summary>
Friend NotInheritable Class Dimension35Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DFunctionalLength = value
    End Sub
End Class
