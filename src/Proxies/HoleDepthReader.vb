''' <summary>
''' Its method wte returns the LockGrooveDepth Double of the given Last.
''' </summary>
Friend NotInheritable Class HoleDepthReader
    Friend Shared Function wte(o As Last) As Double
        Return o.LockGrooveDepth
    End Function
End Class
