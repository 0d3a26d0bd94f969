''' <summary>
''' Returns the ComboBox's own Items collection, so changes show in that ComboBox.
''' </summary>
Friend NotInheritable Class SeriesCollectionReader
    Friend Shared Function GetItems(c As ComboBox) As ComboBox.ObjectCollection
        Return c.Items
    End Function
End Class
