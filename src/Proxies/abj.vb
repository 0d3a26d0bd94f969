Friend NotInheritable Class abj
    ''' <summary>
    ''' Returns the BLIA Brep stored on the given Last object, unchanged.
    ''' </summary>
    Friend Shared Function uzj(o As Last) As Rhino.Geometry.Brep
        Return o.BLIA
    End Function
End Class
