''' <summary>
''' Writes the given Boolean into IsCLbxyEditingVertical on a DocumentSettings instance.
''' </summary>
Friend NotInheritable Class DocumentFlag3Setter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.IsCLbxyEditingVertical = value
    End Sub
End Class
