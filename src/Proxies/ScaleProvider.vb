''' <summary>
''' Both methods return the Last's FunctionalLength, so either name yields the same value.
''' </summary>
Friend NotInheritable Class ScaleProvider
    Friend Shared Function GetScale(o As Last) As Double
        Return o.FunctionalLength
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.FunctionalLength
    End Function
End Class
