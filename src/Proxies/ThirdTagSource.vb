''' <summary>
''' Reads the Double CApxzCPa from a Last, unchanged.
''' </summary>
Friend NotInheritable Class ThirdTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CApxzCPa
    End Function
End Class
