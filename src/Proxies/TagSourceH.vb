''' <summary>
''' Reads the Double CHlxyCPp from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TagSourceH
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CHlxyCPp
    End Function
End Class
