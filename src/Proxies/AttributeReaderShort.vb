''' <summary>
''' GetAttributes and Create both return SupportCurveAttributes cast to ObjectAttributes. Create
''' builds nothing new: it hands back the instance held in the settings, so changes to it change the
''' settings.
''' </summary>
Friend NotInheritable Class AttributeReaderShort
    Friend Shared Function GetAttributes(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.SupportCurveAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
    Friend Shared Function Create(settings As DocumentSettings) As Rhino.DocObjects.ObjectAttributes
        Return CType(settings.SupportCurveAttributes, Rhino.DocObjects.ObjectAttributes)
    End Function
End Class
