''' <summary>
''' Reads the numeric MmCSCenterOffset of an Insert as Double.
''' </summary>
Friend NotInheritable Class Dimension5Value
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MmCSCenterOffset
    End Function
End Class
