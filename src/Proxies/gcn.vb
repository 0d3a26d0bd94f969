Friend NotInheritable Class gcn
    ''' <summary>
    ''' Returns the DHContactCSlHeight LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahbg(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactCSlHeight
    End Function
End Class
