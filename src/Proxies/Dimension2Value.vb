''' <summary>
''' Reads the numeric A2CSCenterOffset of an Insert as Double.
''' </summary>
Friend NotInheritable Class Dimension2Value
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A2CSCenterOffset
    End Function
End Class
