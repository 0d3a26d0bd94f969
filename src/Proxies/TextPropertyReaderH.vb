''' <summary>
''' Reads the Double IlIc from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TextPropertyReaderH
    Friend Shared Function Read(o As Last) As Double
        Return o.IlIc
    End Function
End Class
