''' <summary>
''' Reports the SharpTransitionalAtScalpQuadrant Boolean of the given Bottom.
''' </summary>
Friend NotInheritable Class SecondaryFlagChecker
    Friend Shared Function IsSet(b As Bottom) As Boolean
        Return b.SharpTransitionalAtScalpQuadrant
    End Function
End Class
