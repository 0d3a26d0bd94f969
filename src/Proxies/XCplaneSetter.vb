Friend NotInheritable Class XCplaneSetter
    ''' <summary>
    ''' Sets DocumentSettings.ShowExtremesCurves to the given Boolean, replacing the stored flag.
    ''' </summary>
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.ShowExtremesCurves = value
    End Sub
End Class
