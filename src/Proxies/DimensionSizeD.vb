''' <summary>
''' Reads the TaxyPointFilletRadMult value from a Last and returns it unchanged.
''' </summary>
Friend NotInheritable Class DimensionSizeD
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TaxyPointFilletRadMult
    End Function
End Class
