''' <summary>
''' Returns the Double CASTCmpCPp field of the given Last.
''' </summary>
Friend NotInheritable Class LinearLengthReader
    Friend Shared Function Read(o As Last) As Double
        Return o.CASTCmpCPp
    End Function
End Class
