''' <summary>
''' Returns the insert's TubeRadius value unchanged, as a Double.
''' </summary>
Friend NotInheritable Class TubeRadiusSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TubeRadius
    End Function
End Class
