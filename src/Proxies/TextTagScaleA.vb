''' <summary>
''' Reads the Double CLTClpCPa from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TextTagScaleA
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTClpCPa
    End Function
End Class
