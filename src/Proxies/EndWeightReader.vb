''' <summary>
''' Returns an Insert's HProfileCSCPOuter, the value that EndWeightWriter sets.
''' </summary>
Friend NotInheritable Class EndWeightReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HProfileCSCPOuter
    End Function
End Class
