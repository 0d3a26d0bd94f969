''' <summary>
''' Its method wsy returns the MaterialWidthBeyondLockGrooveStart Double of the given Last.
''' </summary>
Friend NotInheritable Class HoleOffsetYReader
    Friend Shared Function wsy(o As Last) As Double
        Return o.MaterialWidthBeyondLockGrooveStart
    End Function
End Class
