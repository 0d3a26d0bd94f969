''' <summary>
''' Returns the Last's CAlpxyCPa value, unchanged.
''' </summary>
Friend NotInheritable Class LeftTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAlpxyCPa
    End Function
End Class
