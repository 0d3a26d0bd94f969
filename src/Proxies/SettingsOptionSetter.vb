''' <summary>
''' Five setters for the automatic and adapt toggles: heel height, ball width, length, ball girth
''' and instep girth; each writes the property that the SettingsToggleReader class with the matching
''' letter (A for 1, up to E for 5) reads back, and duplicates a SettingsToggleWriter.
''' </summary>
Friend NotInheritable Class SettingsOptionSetter1
    Friend Shared Sub Write(o As DocumentSettings, value As Boolean)
        o.HeelHeightAuto = value
    End Sub
End Class
''' <summary>
''' Writes BallWidthAuto, as SettingsToggleWriterB does.
''' </summary>
Friend NotInheritable Class SettingsOptionSetter2
    Friend Shared Sub Write(o As DocumentSettings, value As Boolean)
        o.BallWidthAuto = value
    End Sub
End Class
''' <summary>
''' Writes LengthAdapt, as SettingsToggleWriterC does.
''' </summary>
Friend NotInheritable Class SettingsOptionSetter3
    Friend Shared Sub Write(o As DocumentSettings, value As Boolean)
        o.LengthAdapt = value
    End Sub
End Class
''' <summary>
''' Writes BallGirthAdapt, as SettingsToggleWriterD does.
''' </summary>
Friend NotInheritable Class SettingsOptionSetter4
    Friend Shared Sub Write(o As DocumentSettings, value As Boolean)
        o.BallGirthAdapt = value
    End Sub
End Class
''' <summary>
''' Writes InstepGirthAdapt, as SettingsToggleWriterE does.
''' </summary>
Friend NotInheritable Class SettingsOptionSetter5
    Friend Shared Sub Write(o As DocumentSettings, value As Boolean)
        o.InstepGirthAdapt = value
    End Sub
End Class
