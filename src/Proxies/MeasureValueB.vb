''' <summary>
''' Returns the Last's CLTWmCornerX, the X partner of MeasureValueA.
''' </summary>
Friend NotInheritable Class MeasureValueB
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWmCornerX
    End Function
End Class
