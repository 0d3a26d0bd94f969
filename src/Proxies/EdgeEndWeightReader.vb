''' <summary>
''' Returns the TProfileCSCPAnterior value of an Insert as a Double.
''' </summary>
Friend NotInheritable Class EdgeEndWeightReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TProfileCSCPAnterior
    End Function
End Class
