Friend NotInheritable Class BoundarySettingWriter
    ''' <summary>
    ''' Sets TopAndBottomConstrained, the flag that BoundarySetting.Invoke reads.
    ''' </summary>
    Friend Shared Sub Invoke(s As DocumentSettings, value As Boolean)
        s.TopAndBottomConstrained = value
    End Sub
End Class
