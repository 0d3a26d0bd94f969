''' <summary>
''' GetValue and GetAngle both return CLTClaCPa from a Last unchanged.
''' </summary>
Friend NotInheritable Class TextTagScaleE
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTClaCPa
    End Function
    Friend Shared Function GetAngle(o As Last) As Double
        Return o.CLTClaCPa
    End Function
End Class
