Friend NotInheritable Class gdj
    ''' <summary>
    ''' Returns the DHCSmHeight LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahcy(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHCSmHeight
    End Function
End Class
