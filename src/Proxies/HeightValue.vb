''' <summary>
''' Returns the A2CSCenterOffset Double of an Insert, a separate property from the DA2CSCenterOffset
''' dimension.
''' </summary>
Friend NotInheritable Class HeightValue
    Friend Shared Function Read(o As Insert) As Double
        Return o.A2CSCenterOffset
    End Function
End Class
