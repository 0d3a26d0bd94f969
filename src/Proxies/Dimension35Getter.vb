''' <summary>
''' Returns DFunctionalLength as RadialDimension, the same type its setter takes.
''' </summary>
Friend NotInheritable Class Dimension35Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.RadialDimension
        Return o.DFunctionalLength
    End Function
End Class
