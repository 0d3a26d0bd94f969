''' <summary>
''' Returns the last's BGCdmsCPi number, which ValueCountWriter writes.
''' </summary>
Friend NotInheritable Class ValueCountReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.BGCdmsCPi
    End Function
End Class
