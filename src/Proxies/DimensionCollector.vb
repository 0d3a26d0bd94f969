''' <summary>
''' Passes the dictionary on to CollectLastToeStyleParameters of the given Last.
''' </summary>
Friend NotInheritable Class DimensionCollector
    Friend Shared Sub Collect(o As Last, ByRef values As Dictionary(Of String, Double))
        o.CollectLastToeStyleParameters(values)
    End Sub
End Class
