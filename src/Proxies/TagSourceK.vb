''' <summary>
''' Reads the Double CAmpxyCPa from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TagSourceK
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAmpxyCPa
    End Function
End Class
