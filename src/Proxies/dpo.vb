Friend NotInheritable Class dpo
    ''' <summary>
    ''' Writes the layer name into Last.PatternCurveLayerToMorph; aga reads it back.
    ''' </summary>
    Friend Shared Sub acbk(o As Last, value As String)
        o.PatternCurveLayerToMorph = value
    End Sub
End Class
