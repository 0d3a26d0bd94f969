''' <summary>
''' Reads the Double CASTCmpCPa from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TextTagScaleC
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CASTCmpCPa
    End Function
End Class
