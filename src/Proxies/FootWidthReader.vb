''' <summary>
''' Returns the Foot's Width, as FootReaderB and FootMeasure20 also do.
''' </summary>
Friend NotInheritable Class FootWidthReader
    Friend Shared Function GetWidth(o As Foot) As Double
        Return o.Width
    End Function
End Class
