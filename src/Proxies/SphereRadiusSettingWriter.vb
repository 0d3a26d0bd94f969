''' <summary>
''' Stores a new RadiusSmooth value, the one SphereRadiusSetting reads back.
''' </summary>
Friend NotInheritable Class SphereRadiusSettingWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Double)
        s.RadiusSmooth = value
    End Sub
End Class
