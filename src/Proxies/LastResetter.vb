''' <summary>
''' Sets HasBeenScultped to the given flag, so passing False clears it.
''' </summary>
Friend NotInheritable Class LastResetter
    Friend Shared Sub SetValue(o As Last, value As Boolean)
        o.HasBeenScultped = value
    End Sub
End Class
