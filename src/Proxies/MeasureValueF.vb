''' <summary>
''' Returns CLTWlCornerYMult, the Y counterpart of MeasureValueE.
''' </summary>
Friend NotInheritable Class MeasureValueF
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWlCornerYMult
    End Function
End Class
