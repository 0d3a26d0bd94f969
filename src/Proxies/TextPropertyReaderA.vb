''' <summary>
''' Reads the Double MlMlcMult from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TextPropertyReaderA
    Friend Shared Function Read(o As Last) As Double
        Return o.MlMlcMult
    End Function
End Class
