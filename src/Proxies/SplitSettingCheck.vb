''' <summary>
''' Returns the FlattenComponentBodyRatherThanLast flag from the document settings unchanged.
''' </summary>
Friend NotInheritable Class SplitSettingCheck
    Friend Shared Function UseModel(s As DocumentSettings) As Boolean
        Return s.FlattenComponentBodyRatherThanLast
    End Function
End Class
