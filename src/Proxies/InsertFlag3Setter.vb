''' <summary>
''' Assigns the given Boolean to the insert's PostShell property and returns nothing.
''' </summary>
Friend NotInheritable Class InsertFlag3Setter
    Friend Shared Sub Apply(ByVal s As Insert, ByVal value As Boolean)
        s.PostShell = value
    End Sub
End Class
