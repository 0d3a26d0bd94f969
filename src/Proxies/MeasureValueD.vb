''' <summary>
''' Returns the Last's CLTWPointedToeRadMult as stored, without any scaling.
''' </summary>
Friend NotInheritable Class MeasureValueD
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWPointedToeRadMult
    End Function
End Class
