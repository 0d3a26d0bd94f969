''' <summary>
''' Write and SetEnabled both store the flag in PreviousIsLayerFootVisible, which
''' LinetypeFlagChecker reads back.
''' </summary>
Friend NotInheritable Class MaterialWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerFootVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerFootVisible = value
    End Sub
End Class
