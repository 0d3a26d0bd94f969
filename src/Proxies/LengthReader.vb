''' <summary>
''' Returns the Insert's MetatarsalPadLength, unchanged.
''' </summary>
Friend NotInheritable Class LengthReader
    Friend Shared Function [Get](o As Insert) As Double
        Return o.MetatarsalPadLength
    End Function
End Class
