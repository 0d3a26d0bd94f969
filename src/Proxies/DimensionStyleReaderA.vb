''' <summary>
''' Returns the W2GCdmsCPs value of a Last; GetValue and Read give identical results.
''' </summary>
Friend NotInheritable Class DimensionStyleReaderA
    Friend Shared Function GetValue(o As Last) As Double
        Return o.W2GCdmsCPs
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.W2GCdmsCPs
    End Function
End Class
