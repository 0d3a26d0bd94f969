''' <summary>
''' Returns the Foot's Width, as FootWidthReader and FootMeasure20 also do.
''' </summary>
Friend NotInheritable Class FootReaderB
    Friend Shared Function Read(o As Foot) As Double
        Return o.Width
    End Function
End Class
