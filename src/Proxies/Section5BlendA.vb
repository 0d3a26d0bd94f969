''' <summary>
''' Returns the A3CSmAngle Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section5BlendA
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A3CSmAngle
    End Function
End Class
