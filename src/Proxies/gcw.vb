Friend NotInheritable Class gcw
    ''' <summary>
    ''' Returns the DHContactCSlCPInner LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahby(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactCSlCPInner
    End Function
End Class
