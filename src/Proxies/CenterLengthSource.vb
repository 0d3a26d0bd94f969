''' <summary>
''' Returns the insert's HDepth as a Double, with no conversion applied.
''' </summary>
Friend NotInheritable Class CenterLengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HDepth
    End Function
End Class
