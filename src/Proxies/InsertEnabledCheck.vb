''' <summary>
''' Check reads the insert's IncludeInsert flag, while Invoke reads BuildInsertBody from a
''' DocumentSettings object instead.
''' </summary>
Friend NotInheritable Class InsertEnabledCheck
    Friend Shared Function Check(o As Insert) As Boolean
        Return o.IncludeInsert
    End Function
    Friend Shared Function Invoke(s As DocumentSettings) As Boolean
        Return s.BuildInsertBody
    End Function
End Class
