''' <summary>
''' Reads FrontalDistanceFromCentralAxisMult, the value that CurveLabelSetter writes.
''' </summary>
Friend NotInheritable Class CurveLengthReader
    Friend Shared Function whc(l As Last) As Double
        Return l.FrontalDistanceFromCentralAxisMult
    End Function
End Class
