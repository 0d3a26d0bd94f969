''' <summary>
''' Reads the Double CAmpxyCPp from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TagSourceJ
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAmpxyCPp
    End Function
End Class
