Friend NotInheritable Class IsoCurveFactory
    ''' <summary>
    ''' Extends a surface past the given IsoStatus edge by extensionLength through Surface.Extend,
    ''' with smooth choosing the extension style. Extend and Invoke are identical, and Rhino returns
    ''' Nothing when the extension fails.
    ''' </summary>
    Friend Shared Function Extend(surface As Rhino.Geometry.Surface, edge As Rhino.Geometry.IsoStatus, extensionLength As Double, smooth As Boolean) As Rhino.Geometry.Surface
        Return surface.Extend(edge, extensionLength, smooth)
    End Function
    Friend Shared Function Invoke(surface As Rhino.Geometry.Surface, edge As Rhino.Geometry.IsoStatus, extensionLength As Double, smooth As Boolean) As Rhino.Geometry.Surface
        Return surface.Extend(edge, extensionLength, smooth)
    End Function
End Class
