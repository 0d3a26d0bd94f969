Friend NotInheritable Class BottomFlagWriter
    ''' <summary>
    ''' Writes BuildBottomBody, the same member that BottomFlag1Setter.Apply sets.
    ''' </summary>
    Friend Shared Sub SetFlag(b As Bottom, value As Boolean)
        b.BuildBottomBody = value
    End Sub
End Class
