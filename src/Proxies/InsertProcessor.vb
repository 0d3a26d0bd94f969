''' <summary>
''' Calls SetDefaultInsertStyleParameters on the given Insert.
''' </summary>
Friend NotInheritable Class InsertProcessor
    Friend Shared Sub Process(ByVal s As Insert)
        s.SetDefaultInsertStyleParameters()
    End Sub
End Class
