''' <summary>
''' Read and GetFlag both return the insert's IncludeInsert flag, while the IsSet overload takes a
''' Bottom and returns its IncludeBottom flag instead.
''' </summary>
Friend NotInheritable Class InsertFlagReader
    Friend Shared Function Read(ByVal s As Insert) As Boolean
        Return s.IncludeInsert
    End Function
    ' As the shoe body design (Bottom.DesignBodyForShoes.vb) calls it:
    Friend Shared Function IsSet(b As Bottom) As Boolean
        Return b.IncludeBottom
    End Function
    Friend Shared Function GetFlag(ByVal s As Insert) As Boolean
        Return s.IncludeInsert
    End Function
End Class
