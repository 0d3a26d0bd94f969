Friend NotInheritable Class TextTagScaleB
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CASTCmaCPa
    End Function
End Class
