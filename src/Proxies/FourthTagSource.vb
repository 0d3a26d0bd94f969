''' <summary>
''' Returns the Last's CApmCPa value unchanged, as a Double.
''' </summary>
Friend NotInheritable Class FourthTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CApmCPa
    End Function
End Class
