''' <summary>
''' Reads the Double CASTCmpCPp from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TextTagScaleB
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CASTCmpCPp
    End Function
End Class
