''' <summary>
''' Returns InsertXDistance, which InsertXDistanceWriter sets.
''' </summary>
Friend NotInheritable Class InsertXDistanceReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.InsertXDistance
    End Function
End Class
