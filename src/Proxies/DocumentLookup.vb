''' <summary>
''' Passes a dictionary to the Last's CollectLastGeneralStyleParameters; Collect and Fill do the
''' same, and the ByRef dictionary goes through as given.
''' </summary>
Friend NotInheritable Class DocumentLookup
    Friend Shared Sub Collect(o As Last, ByRef values As Dictionary(Of String, Double))
        o.CollectLastGeneralStyleParameters(values)
    End Sub
    Friend Shared Sub Fill(o As Last, ByRef values As Dictionary(Of String, Double))
        o.CollectLastGeneralStyleParameters(values)
    End Sub
End Class
