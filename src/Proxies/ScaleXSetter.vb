''' <summary>
''' Writes the given Double into DocumentSettings.LastTransparency.
''' </summary>
Friend NotInheritable Class ScaleXSetter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Double)
        s.LastTransparency = value
    End Sub
End Class
