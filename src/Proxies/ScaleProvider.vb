Friend NotInheritable Class ScaleProvider
    Friend Shared Function GetScale(o As Last) As Double
        Return o.FunctionalLength
    End Function
End Class
