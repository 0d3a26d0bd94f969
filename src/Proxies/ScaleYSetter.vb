''' <summary>
''' Writes the given Double into DocumentSettings.ComponentTransparency.
''' </summary>
Friend NotInheritable Class ScaleYSetter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Double)
        s.ComponentTransparency = value
    End Sub
End Class
