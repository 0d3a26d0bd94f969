''' <summary>
''' Reads the numeric A3CSCenterOffset of an Insert as Double.
''' </summary>
Friend NotInheritable Class Dimension3Value
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A3CSCenterOffset
    End Function
End Class
