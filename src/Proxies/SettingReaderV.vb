''' <summary>
''' Returns ShowSurfacingCurves typed as Object, so callers must cast it.
''' </summary>
Friend NotInheritable Class SettingReaderV
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowSurfacingCurves
    End Function
End Class
