''' <summary>
''' Answers mode questions from two sources. The IsActive overload that takes an Insert returns its
''' IncludeInsert flag. The other IsActive overload, IsSet and Check all return the settings'
''' BuildBespoke flag.
''' </summary>
Friend NotInheritable Class ModeCheck
    Friend Shared Function IsActive(o As Insert) As Boolean
        Return o.IncludeInsert
    End Function
    Friend Shared Function IsActive(o As DocumentSettings) As Boolean
        Return o.BuildBespoke
    End Function
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.BuildBespoke
    End Function
    Friend Shared Function Check(o As DocumentSettings) As Boolean
        Return o.BuildBespoke
    End Function
End Class
