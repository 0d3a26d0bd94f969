''' <summary>
''' Writes the given Boolean into JoinLastWithBottom on a DocumentSettings instance.
''' </summary>
Friend NotInheritable Class DocumentFlag6Setter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.JoinLastWithBottom = value
    End Sub
End Class
