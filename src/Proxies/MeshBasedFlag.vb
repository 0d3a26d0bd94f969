''' <summary>
''' wug returns the Last's MakeSubD Boolean as stored, with no other check.
''' </summary>
Friend NotInheritable Class MeshBasedFlag
    Friend Shared Function wug(o As Last) As Boolean
        Return o.MakeSubD
    End Function
End Class
