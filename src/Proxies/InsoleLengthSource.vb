''' <summary>
''' Returns a Last's FunctionalLength as a Double.
''' </summary>
Friend NotInheritable Class InsoleLengthSource
    Friend Shared Function GetLength(o As Last) As Double
        Return o.FunctionalLength
    End Function
End Class
