''' <summary>
''' Reads the Bottom's RetainFeatherEdge flag; both members return that same value.
''' </summary>
Friend NotInheritable Class BottomFlagReader
    Friend Shared Function IsSet(o As Bottom) As Boolean
        Return o.RetainFeatherEdge
    End Function
    ''' <summary>
    ''' Same read as IsSet under a second name, for callers that use Read.
    ''' </summary>
    Friend Shared Function Read(b As Bottom) As Boolean
        Return b.RetainFeatherEdge
    End Function
End Class
