Friend NotInheritable Class DimensionValueReader
    ' The length multiplier: MainForm.5 stores Length * this value, and only when it is not zero.
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.LengthMult
    End Function
End Class
