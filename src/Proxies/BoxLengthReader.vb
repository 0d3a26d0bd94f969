Friend NotInheritable Class BoxLengthReader
    ''' <summary>
    ''' Returns the Last's SpringPinHoleSpacing, which the class name calls a box length.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.SpringPinHoleSpacing
    End Function
End Class
