''' <summary>
''' Returns the Double held in a Last's CAplCPa, with no change or check.
''' </summary>
Friend NotInheritable Class FifthTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAplCPa
    End Function
End Class
