''' <summary>
''' IsSet returns the RetainFeatherEdge flag of the given Bottom object unchanged.
''' </summary>
Friend NotInheritable Class AdjustFlagReader
    Friend Shared Function IsSet(b As Bottom) As Boolean
        Return b.RetainFeatherEdge
    End Function
End Class
