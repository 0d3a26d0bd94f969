''' <summary>
''' Its method wsw returns the LockGrooveWidth Double of the given Last.
''' </summary>
Friend NotInheritable Class HoleOffsetXReader
    Friend Shared Function wsw(o As Last) As Double
        Return o.LockGrooveWidth
    End Function
End Class
