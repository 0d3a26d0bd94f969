''' <summary>
''' Its method wta returns the LockingScrewSpaceWithoutContact Double of the given Last.
''' </summary>
Friend NotInheritable Class HoleLengthReader
    Friend Shared Function wta(o As Last) As Double
        Return o.LockingScrewSpaceWithoutContact
    End Function
End Class
