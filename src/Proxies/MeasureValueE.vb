''' <summary>
''' Returns CLTWlCornerXMult, and MeasureValueF reads the Y counterpart.
''' </summary>
Friend NotInheritable Class MeasureValueE
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWlCornerXMult
    End Function
End Class
