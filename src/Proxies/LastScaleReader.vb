''' <summary>
''' Returns the last's Length, the same value LastLengthReader and LastSizeReader give.
''' </summary>
Friend NotInheritable Class LastScaleReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.Length
    End Function
End Class
