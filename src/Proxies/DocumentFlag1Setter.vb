''' <summary>
''' Writes the given Boolean into ShowSurfacingCurves on a DocumentSettings instance.
''' </summary>
Friend NotInheritable Class DocumentFlag1Setter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.ShowSurfacingCurves = value
    End Sub
End Class
