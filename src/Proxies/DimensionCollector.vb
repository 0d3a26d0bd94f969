Friend NotInheritable Class DimensionCollector
    Friend Shared Sub Collect(o As Last, values As Dictionary(Of String, Double))
        o.CollectLastGeneralStyleParameters(values)
    End Sub
End Class
