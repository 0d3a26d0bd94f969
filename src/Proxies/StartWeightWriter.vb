''' <summary>
''' Sets HProfileCSCPInner on an Insert, the member StartWeightReader returns.
''' </summary>
Friend NotInheritable Class StartWeightWriter
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.HProfileCSCPInner = value
    End Sub
End Class
