''' <summary>
''' Both members return DocumentSettings.Rendered typed as Object, so callers receive it untyped.
''' </summary>
Friend NotInheritable Class ViewModeSource
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.Rendered
    End Function
    Friend Shared Function GetMode(ByVal s As DocumentSettings) As Object
        Return s.Rendered
    End Function
End Class
