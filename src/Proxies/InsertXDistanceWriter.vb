''' <summary>
''' Sets InsertXDistance; InsertXDistanceReader reads it back.
''' </summary>
Friend NotInheritable Class InsertXDistanceWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.InsertXDistance = value
    End Sub
End Class
