''' <summary>
''' Reads the AdjustThreeQuarterShellEdgeToLastBottom Boolean from the given Insert object.
''' </summary>
Friend NotInheritable Class SettingReaderAD
    Friend Shared Function Read(ByVal s As Insert) As Boolean
        Return s.AdjustThreeQuarterShellEdgeToLastBottom
    End Function
End Class
