Friend NotInheritable Class BottomStateSetter
    ''' <summary>
    ''' Sets the Bottom's Mirrored flag from the given Boolean.
    ''' </summary>
    Friend Shared Sub SetFlag(b As Bottom, value As Boolean)
        b.Mirrored = value
    End Sub
End Class
