''' <summary>
''' Returns the last's CASTCmaCPa, the property that ValueSetter08 writes.
''' </summary>
Friend NotInheritable Class UpperSideLengthReader
    Friend Shared Function Read(o As Last) As Double
        Return o.CASTCmaCPa
    End Function
End Class
