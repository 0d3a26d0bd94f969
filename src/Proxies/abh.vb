Friend NotInheritable Class abh
    ''' <summary>
    ''' Returns the BL Brep stored on the given Last object.
    ''' </summary>
    Friend Shared Function uzf(o As Last) As Rhino.Geometry.Brep
        Return o.BL
    End Function
End Class
