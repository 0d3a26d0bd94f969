''' <summary>
''' Reads a Foot's LongHeelGirth as a Double, or the P2PCagePointsZ integer of DocumentSettings.
''' </summary>
Friend NotInheritable Class HeelWidthReader
    Friend Shared Function GetWidth(o As Foot) As Double
        Return o.LongHeelGirth
    End Function
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.P2PCagePointsZ
    End Function
End Class
