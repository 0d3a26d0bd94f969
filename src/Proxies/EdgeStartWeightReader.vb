''' <summary>
''' Returns the TProfileCSCPPosterior value of an Insert as a Double.
''' </summary>
Friend NotInheritable Class EdgeStartWeightReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TProfileCSCPPosterior
    End Function
End Class
