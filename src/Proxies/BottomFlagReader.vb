Friend NotInheritable Class BottomFlagReader
    Friend Shared Function IsSet(o As Bottom) As Boolean
        Return o.RetainFeatherEdge
    End Function
End Class
