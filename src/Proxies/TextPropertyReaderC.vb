''' <summary>
''' Reads the Double MmMmcMult from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TextPropertyReaderC
    Friend Shared Function Read(o As Last) As Double
        Return o.MmMmcMult
    End Function
End Class
