''' <summary>
''' Returns the insert's SupportGap value as a Double.
''' </summary>
Friend NotInheritable Class InsertGapReader
    Friend Shared Function GetGap(o As Insert) As Double
        Return o.SupportGap
    End Function
End Class
