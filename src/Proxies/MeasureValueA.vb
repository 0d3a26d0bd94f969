''' <summary>
''' Returns CLTWmCornerY, and MeasureValueC reads its Mult, CLTWmCornerYMult.
''' </summary>
Friend NotInheritable Class MeasureValueA
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWmCornerY
    End Function
End Class
