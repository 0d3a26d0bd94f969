''' <summary>
''' Returns the Last's CLTWSquareToeMedialRad as stored, unscaled.
''' </summary>
Friend NotInheritable Class MeasureValueG
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWSquareToeMedialRad
    End Function
End Class
