''' <summary>Where the document settings stand: the import form marks them current once its choices are stored.</summary>
Public Enum SettingsStatus
    Current
End Enum
