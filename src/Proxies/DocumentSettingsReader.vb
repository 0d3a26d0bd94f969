''' <summary>
''' Return FootModelType from DocumentSettings as a string. [Get], GetFootMode, GetMode, GetName,
''' GetShoeType, Read, ReadValue and wyy all read that one property, so each of the eight gives the
''' same text for the same settings object, and none of them alters or converts the value.
''' </summary>
Friend NotInheritable Class DocumentSettingsReader
    Friend Shared Function [Get](o As DocumentSettings) As String
        Return o.FootModelType
    End Function
    Friend Shared Function GetFootMode(o As DocumentSettings) As String
        Return o.FootModelType
    End Function
    Friend Shared Function GetMode(o As DocumentSettings) As String
        Return o.FootModelType
    End Function
    Friend Shared Function GetName(o As DocumentSettings) As String
        Return o.FootModelType
    End Function
    Friend Shared Function GetShoeType(o As DocumentSettings) As String
        Return o.FootModelType
    End Function
    Friend Shared Function Read(o As DocumentSettings) As String
        Return o.FootModelType
    End Function
    Friend Shared Function ReadValue(o As DocumentSettings) As String
        Return o.FootModelType
    End Function
    Friend Shared Function wyy(o As DocumentSettings) As String
        Return o.FootModelType
    End Function
End Class
