''' <summary>
''' Returns the RadiusSculpt value from the document settings; RadiusSettingWriter assigns the same
''' property.
''' </summary>
Friend NotInheritable Class RadiusSetting
    Friend Shared Function Invoke(s As DocumentSettings) As Double
        Return s.RadiusSculpt
    End Function
End Class
