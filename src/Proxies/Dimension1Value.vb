''' <summary>
''' GetValue returns the number A1CSCenterOffset, not the DA1CSCenterOffset dimension object.
''' </summary>
Friend NotInheritable Class Dimension1Value
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSCenterOffset
    End Function
End Class
