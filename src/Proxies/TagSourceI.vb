''' <summary>
''' Reads the Double CHlxyCPa from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TagSourceI
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CHlxyCPa
    End Function
End Class
