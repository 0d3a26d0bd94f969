''' <summary>
''' Reads the Double TmTmcMult from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TextPropertyReaderG
    Friend Shared Function Read(o As Last) As Double
        Return o.TmTmcMult
    End Function
End Class
