Friend NotInheritable Class TextHeightReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTCmpCPa
    End Function
End Class
