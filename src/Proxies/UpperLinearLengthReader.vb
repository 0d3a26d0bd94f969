''' <summary>
''' Returns the last's CASTCmaCPp number unchanged, as a Double.
''' </summary>
Friend NotInheritable Class UpperLinearLengthReader
    Friend Shared Function Read(o As Last) As Double
        Return o.CASTCmaCPp
    End Function
End Class
