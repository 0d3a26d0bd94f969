''' <summary>
''' Write and SetEnabled both assign PreviousIsLayerLastCurvesVisible, so either name stores the
''' same Boolean in the document settings.
''' </summary>
Friend NotInheritable Class RenderSettingWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerLastCurvesVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerLastCurvesVisible = value
    End Sub
End Class
