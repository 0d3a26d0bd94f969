Friend NotInheritable Class DocumentLookup
    Friend Shared Sub Collect(o As Last, values As Dictionary(Of String, Double))
        o.CollectLastToeStyleParameters(values)
    End Sub
    Friend Shared Sub Fill(o As Last, values As Dictionary(Of String, Double))
        o.CollectLastToeStyleParameters(values)
    End Sub
End Class
