Friend NotInheritable Class afz
    ''' <summary>
    ''' Returns the AdditionalLayerToMorph string stored on the given Last object; dpn writes it.
    ''' </summary>
    Friend Shared Function vio(o As Last) As String
        Return o.AdditionalLayerToMorph
    End Function
End Class
