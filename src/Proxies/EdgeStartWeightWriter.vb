''' <summary>
''' Stores the given Double into TProfileCSCPPosterior on an Insert, passing it through.
''' </summary>
Friend NotInheritable Class EdgeStartWeightWriter
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.TProfileCSCPPosterior = value
    End Sub
End Class
