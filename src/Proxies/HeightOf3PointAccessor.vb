''' <summary>
''' Returns the SandalToeThickness Double of the given Insert as the property yields it.
''' </summary>
Friend NotInheritable Class HeightOf3PointAccessor
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.SandalToeThickness
    End Function
End Class
