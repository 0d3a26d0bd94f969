Friend NotInheritable Class dpn
    ''' <summary>
    ''' Writes the layer name into Last.AdditionalLayerToMorph; afz reads it back.
    ''' </summary>
    Friend Shared Sub acbi(o As Last, value As String)
        o.AdditionalLayerToMorph = value
    End Sub
End Class
