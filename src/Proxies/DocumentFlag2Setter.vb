''' <summary>
''' Writes the given Boolean into OnlyManualDesignDorsalMedialInferiorOfWaist2Girth on
''' DocumentSettings.
''' </summary>
Friend NotInheritable Class DocumentFlag2Setter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.OnlyManualDesignDorsalMedialInferiorOfWaist2Girth = value
    End Sub
End Class
