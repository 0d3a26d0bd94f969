''' <summary>
''' Returns the Foot's Length as a Double, passed through with no conversion.
''' </summary>
Friend NotInheritable Class FootReaderA
    Friend Shared Function Read(o As Foot) As Double
        Return o.Length
    End Function
End Class
