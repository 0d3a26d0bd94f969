Friend NotInheritable Class LastBodyReader
    Friend Shared Function GetRealBody(o As Last) As Double
        Return o.FunctionalLength
    End Function
End Class
