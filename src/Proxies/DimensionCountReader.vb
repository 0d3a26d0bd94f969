''' <summary>
''' Returns the Double BGCdlsCPi of a Last; DimensionCountWriter sets it.
''' </summary>
Friend NotInheritable Class DimensionCountReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.BGCdlsCPi
    End Function
End Class
