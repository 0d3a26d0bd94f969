''' <summary>
''' Reads the Double TlTlc from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TextPropertyReaderD
    Friend Shared Function Read(o As Last) As Double
        Return o.TlTlc
    End Function
End Class
