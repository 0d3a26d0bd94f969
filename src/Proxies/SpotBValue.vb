''' <summary>
''' Reads the A2CSlHeight number from an Insert as a Double.
''' </summary>
Friend NotInheritable Class SpotBValue
    Friend Shared Function Read(o As Insert) As Double
        Return o.A2CSlHeight
    End Function
End Class
