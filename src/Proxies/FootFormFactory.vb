''' <summary>
''' twr creates and returns a new ImportFootForm on every call; nothing is cached.
''' </summary>
Friend NotInheritable Class FootFormFactory
    Friend Shared Function twr() As ImportFootForm
        Return New ImportFootForm()
    End Function
End Class
