Friend NotInheritable Class BoundarySetting
    ''' <summary>
    ''' Returns the document settings' TopAndBottomConstrained flag, which BoundarySettingWriter
    ''' writes.
    ''' </summary>
    Friend Shared Function Invoke(s As DocumentSettings) As Boolean
        Return s.TopAndBottomConstrained
    End Function
End Class
