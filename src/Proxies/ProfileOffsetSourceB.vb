''' <summary>
''' Returns ProfileOffsetB of the given Insert as a Double.
''' </summary>
Friend NotInheritable Class ProfileOffsetSourceB
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.ProfileOffsetB
    End Function
End Class
