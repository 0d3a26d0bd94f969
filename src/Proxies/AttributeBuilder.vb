''' <summary>
''' Build, GetAttributes, Invoke and tyf all return DocumentSettings.InsertAttributes as a plain
''' Object, with no cast to ObjectAttributes like the one AttributeFactory applies, so callers that
''' need the typed value must convert it themselves.
''' </summary>
Friend NotInheritable Class AttributeBuilder
    Friend Shared Function Build(settings As DocumentSettings) As Object
        Return settings.InsertAttributes
    End Function
    Friend Shared Function GetAttributes(settings As DocumentSettings) As Object
        Return settings.InsertAttributes
    End Function
    Friend Shared Function Invoke(settings As DocumentSettings) As Object
        Return settings.InsertAttributes
    End Function
    Friend Shared Function tyf(settings As DocumentSettings) As Object
        Return settings.InsertAttributes
    End Function
End Class

