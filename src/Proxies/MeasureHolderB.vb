''' <summary>
''' Returns LastTopLength, and MeasureHolderC reads the matching LastTopLengthMult.
''' </summary>
Friend NotInheritable Class MeasureHolderB
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LastTopLength
    End Function
End Class
