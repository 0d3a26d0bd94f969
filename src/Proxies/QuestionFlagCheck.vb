''' <summary>
''' Reads the AlsoFlattenLayouts flag of a Last and returns it unchanged.
''' </summary>
Friend NotInheritable Class QuestionFlagCheck
    Friend Shared Function IsSet(o As Last) As Boolean
        Return o.AlsoFlattenLayouts
    End Function
End Class
