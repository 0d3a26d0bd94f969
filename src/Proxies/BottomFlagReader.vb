Friend NotInheritable Class BottomFlagReader
    Friend Shared Function Read(b As Bottom) As Boolean
        Return b.ComponentBodyBottomFlared
    End Function
End Class
