Friend NotInheritable Class gcp
    ''' <summary>
    ''' Returns the DHContactCSmCPInner LinearDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function ahbk(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHContactCSmCPInner
    End Function
End Class
