''' <summary>
''' Assigns the given Boolean to the insert's UseDiagonalBallLine property.
''' </summary>
Friend NotInheritable Class InsertFlag1Setter
    Friend Shared Sub Apply(ByVal s As Insert, ByVal value As Boolean)
        s.UseDiagonalBallLine = value
    End Sub
End Class
