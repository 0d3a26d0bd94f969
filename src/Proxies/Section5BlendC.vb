''' <summary>
''' Returns the A3CSmHeight Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section5BlendC
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A3CSmHeight
    End Function
End Class
