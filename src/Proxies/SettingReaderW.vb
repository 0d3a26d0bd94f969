''' <summary>
''' Returns OnlyManualDesignDorsalMedialInferiorOfWaist2Girth typed as Object; callers must cast.
''' </summary>
Friend NotInheritable Class SettingReaderW
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.OnlyManualDesignDorsalMedialInferiorOfWaist2Girth
    End Function
End Class
