Friend NotInheritable Class aga
    ''' <summary>
    ''' Returns the PatternCurveLayerToMorph string stored on the given Last object; dpo writes it.
    ''' </summary>
    Friend Shared Function viq(o As Last) As String
        Return o.PatternCurveLayerToMorph
    End Function
End Class
