''' <summary>
''' Returns the insert's HCSlHeight number unchanged, as a Double.
''' </summary>
Friend NotInheritable Class UpperLengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HCSlHeight
    End Function
End Class
