''' <summary>
''' Returns the BLIA member of a Last object as a Brep for callers.
''' </summary>
Friend NotInheritable Class BrepReaderB
    Friend Shared Function uzf(o As Last) As Rhino.Geometry.Brep
        Return o.BLIA
    End Function
End Class
