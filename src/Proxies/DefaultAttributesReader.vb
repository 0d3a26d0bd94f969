''' <summary>
''' Get and GetDefaultAttributes both return the settings' LastAttributes typed as Object, so
''' callers must cast the result.
''' </summary>
Friend NotInheritable Class DefaultAttributesReader
    Friend Shared Function [Get](settings As DocumentSettings) As Object
        Return settings.LastAttributes
    End Function
    Friend Shared Function GetDefaultAttributes(settings As DocumentSettings) As Object
        Return settings.LastAttributes
    End Function
End Class
