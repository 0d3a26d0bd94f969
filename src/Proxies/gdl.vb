Friend NotInheritable Class gdl
    ''' <summary>
    ''' Returns the DHCSlHeight LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahdc(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHCSlHeight
    End Function
End Class
