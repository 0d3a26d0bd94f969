''' <summary>
''' Passes the Double dictionary ByRef to CollectInsertStyleParameters, so the callee can fill it or
''' replace the caller's dictionary outright.
''' </summary>
Friend NotInheritable Class InsertParameterReader
    Friend Shared Sub Fill(o As Insert, ByRef values As Dictionary(Of String, Double))
        o.CollectInsertStyleParameters(values)
    End Sub
End Class
