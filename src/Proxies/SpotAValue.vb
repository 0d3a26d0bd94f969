''' <summary>
''' Reads the A2CSmHeight number from an Insert as a Double.
''' </summary>
Friend NotInheritable Class SpotAValue
    Friend Shared Function Read(o As Insert) As Double
        Return o.A2CSmHeight
    End Function
End Class
