Friend NotInheritable Class ResultReaderA
    ' The overall measures of the last printed between the ratios, in declaration order.
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.FunctionalLength
    End Function
End Class
