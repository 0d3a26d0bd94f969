''' <summary>
''' Reads HProfileCSCPInner from an Insert; StartWeightWriter writes that member.
''' </summary>
Friend NotInheritable Class StartWeightReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HProfileCSCPInner
    End Function
End Class
