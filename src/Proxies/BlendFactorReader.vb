''' <summary>
''' Returns the FlareRatio of a Bottom as a Double, without changing the Bottom.
''' </summary>
Friend NotInheritable Class BlendFactorReader
    Friend Shared Function GetFactor(b As Bottom) As Double
        Return b.FlareRatio
    End Function
End Class
