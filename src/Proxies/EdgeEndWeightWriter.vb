''' <summary>
''' Stores the given Double into TProfileCSCPAnterior on an Insert, passing it through.
''' </summary>
Friend NotInheritable Class EdgeEndWeightWriter
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.TProfileCSCPAnterior = value
    End Sub
End Class
