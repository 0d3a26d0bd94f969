''' <summary>
''' Returns CLTWmCornerYMult, the Mult partner of MeasureValueA's CLTWmCornerY.
''' </summary>
Friend NotInheritable Class MeasureValueC
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWmCornerYMult
    End Function
End Class
