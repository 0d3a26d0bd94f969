''' <summary>
''' Sets DocumentSettings.ForceForPullingToLast to the Double passed in.
''' </summary>
Friend NotInheritable Class SecondFactorWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Double)
        s.ForceForPullingToLast = value
    End Sub
End Class
