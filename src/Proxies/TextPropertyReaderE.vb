''' <summary>
''' Reads the Double TlTlcMult from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TextPropertyReaderE
    Friend Shared Function Read(o As Last) As Double
        Return o.TlTlcMult
    End Function
End Class
