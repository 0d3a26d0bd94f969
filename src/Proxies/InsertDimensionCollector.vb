''' <summary>
''' Forwards the ByRef dictionary to the insert's CollectInsertStyleParameters; any entries come
''' from that method.
''' </summary>
Friend NotInheritable Class InsertDimensionCollector
    Friend Shared Sub Collect(o As Insert, ByRef values As Dictionary(Of String, Double))
        o.CollectInsertStyleParameters(values)
    End Sub
End Class
