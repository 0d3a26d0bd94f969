''' <summary>
''' Returns the attributes' LayerIndex, just as LayerIndexReader.Read does.
''' </summary>
Friend NotInheritable Class LayerIndexGetter
    Friend Shared Function GetIndex(attributes As Rhino.DocObjects.ObjectAttributes) As Integer
        Return attributes.LayerIndex
    End Function
End Class
