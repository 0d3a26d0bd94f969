''' <summary>
''' Returns the Last's AdditionalLayerToFlatten name string, unchanged.
''' </summary>
Friend NotInheritable Class LayerNameSource
    Friend Shared Function GetName(o As Last) As String
        Return o.AdditionalLayerToFlatten
    End Function
End Class
