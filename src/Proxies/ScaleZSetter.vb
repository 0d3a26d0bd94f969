''' <summary>
''' Writes the given Double into DocumentSettings.FootTransparency.
''' </summary>
Friend NotInheritable Class ScaleZSetter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Double)
        s.FootTransparency = value
    End Sub
End Class
