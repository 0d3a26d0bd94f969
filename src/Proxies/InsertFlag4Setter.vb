''' <summary>
''' Assigns the given Boolean to the insert's ArchHeightAsRatioOfArchLength property.
''' </summary>
Friend NotInheritable Class InsertFlag4Setter
    Friend Shared Sub Apply(ByVal s As Insert, ByVal value As Boolean)
        s.ArchHeightAsRatioOfArchLength = value
    End Sub
End Class
