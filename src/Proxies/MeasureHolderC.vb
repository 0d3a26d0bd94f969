''' <summary>
''' Returns LastTopLengthMult, the Mult partner of MeasureHolderB's LastTopLength.
''' </summary>
Friend NotInheritable Class MeasureHolderC
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LastTopLengthMult
    End Function
End Class
