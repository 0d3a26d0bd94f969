Friend NotInheritable Class TextWidthReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTCmaCPa
    End Function
End Class
