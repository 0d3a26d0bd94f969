Friend NotInheritable Class BoxDropReader
    ''' <summary>
    ''' Returns the Last's SpringPathOffset, a Double that the class name calls a box drop.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.SpringPathOffset
    End Function
End Class
