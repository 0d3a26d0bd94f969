Friend NotInheritable Class WidthLimitReader
    ''' <summary>
    ''' Returns the Last object's MaxRGSF value as a Double, with no conversion or checks.
    ''' </summary>
    Friend Shared Function wra(o As Last) As Double
        Return o.MaxRGSF
    End Function
End Class
