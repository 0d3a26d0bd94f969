''' <summary>
''' Reads the Double TmTmc from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TextPropertyReaderF
    Friend Shared Function Read(o As Last) As Double
        Return o.TmTmc
    End Function
End Class
