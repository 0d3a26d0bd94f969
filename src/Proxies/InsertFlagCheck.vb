''' <summary>
''' IsSet returns the insert's IncludeInsert flag, the value that InsertFlagSetter.Write assigns.
''' </summary>
Friend NotInheritable Class InsertFlagCheck
    Friend Shared Function IsSet(o As Insert) As Boolean
        Return o.IncludeInsert
    End Function
End Class
