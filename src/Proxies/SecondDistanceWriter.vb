Friend NotInheritable Class SecondDistanceWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Double)
        s.OffsetForPullingToLast = value
    End Sub
End Class
