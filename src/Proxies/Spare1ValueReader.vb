''' <summary>
''' Reads WaistGirth from a Last, returning the stored Double unchanged.
''' </summary>
Friend NotInheritable Class Spare1ValueReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WaistGirth
    End Function
End Class
