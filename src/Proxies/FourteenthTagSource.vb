''' <summary>
''' Returns the Last's CTmaxyCPa number unchanged, as a Double.
''' </summary>
Friend NotInheritable Class FourteenthTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTmaxyCPa
    End Function
End Class
