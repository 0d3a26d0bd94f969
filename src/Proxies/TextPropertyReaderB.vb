''' <summary>
''' Reads the Double MmMmc from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TextPropertyReaderB
    Friend Shared Function Read(o As Last) As Double
        Return o.MmMmc
    End Function
End Class
