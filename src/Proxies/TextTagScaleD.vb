''' <summary>
''' Reads the Double CLTClaCPp from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TextTagScaleD
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTClaCPp
    End Function
End Class
