''' <summary>
''' Reads the numeric TCSCenterOffset of an Insert as Double.
''' </summary>
Friend NotInheritable Class Dimension6Value
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TCSCenterOffset
    End Function
End Class
