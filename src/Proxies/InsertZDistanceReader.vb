''' <summary>
''' Returns InsertZDistance, which InsertZDistanceWriter sets.
''' </summary>
Friend NotInheritable Class InsertZDistanceReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.InsertZDistance
    End Function
End Class
