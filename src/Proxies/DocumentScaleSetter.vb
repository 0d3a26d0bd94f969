''' <summary>
''' Writes the given Boolean into Rendered on a DocumentSettings instance.
''' </summary>
Friend NotInheritable Class DocumentScaleSetter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.Rendered = value
    End Sub
End Class
