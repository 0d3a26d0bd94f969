''' <summary>
''' Returns the Last's IncludeHangerPullHole flag unchanged.
''' </summary>
Friend NotInheritable Class HasMarkerReader
    Friend Shared Function Read(o As Last) As Boolean
        Return o.IncludeHangerPullHole
    End Function
End Class
