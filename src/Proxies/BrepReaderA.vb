''' <summary>
''' Returns the BL member of a Last object, typed here as a Brep.
''' </summary>
Friend NotInheritable Class BrepReaderA
    Friend Shared Function uwd(o As Last) As Rhino.Geometry.Brep
        Return o.BL
    End Function
End Class
