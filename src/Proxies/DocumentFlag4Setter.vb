''' <summary>
''' Writes the given Boolean into IsCLbxyEditingUpsideDown on a DocumentSettings instance.
''' </summary>
Friend NotInheritable Class DocumentFlag4Setter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.IsCLbxyEditingUpsideDown = value
    End Sub
End Class
