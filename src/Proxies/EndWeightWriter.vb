''' <summary>
''' Assigns a Double to an Insert's HProfileCSCPOuter, which EndWeightReader reads back.
''' </summary>
Friend NotInheritable Class EndWeightWriter
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.HProfileCSCPOuter = value
    End Sub
End Class
