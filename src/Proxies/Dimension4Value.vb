''' <summary>
''' Reads the numeric MlCSCenterOffset of an Insert as Double.
''' </summary>
Friend NotInheritable Class Dimension4Value
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MlCSCenterOffset
    End Function
End Class
