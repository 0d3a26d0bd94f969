''' <summary>
''' Returns ProfileOffsetA of the given Insert; ProfileOffsetSourceB reads ProfileOffsetB.
''' </summary>
Friend NotInheritable Class ProfileOffsetSourceA
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.ProfileOffsetA
    End Function
End Class
