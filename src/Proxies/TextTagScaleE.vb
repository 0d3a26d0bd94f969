Friend NotInheritable Class TextTagScaleE
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CASTCmpCPa
    End Function
End Class
