Friend NotInheritable Class gdn
    ''' <summary>
    ''' Returns the DHCSmCPInner LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahdg(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHCSmCPInner
    End Function
End Class
