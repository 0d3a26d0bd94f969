''' <summary>
''' Reads the TaxyPointFilletRad value from a Last and returns it unchanged.
''' </summary>
Friend NotInheritable Class DimensionSizeB
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TaxyPointFilletRad
    End Function
End Class
