Friend NotInheritable Class DimensionValueReader
    Friend Shared Function Read(o As Last) As Double
        Return o.LengthMult
    End Function
    ' The length multiplier: MainForm.5 stores Length * this value, and only when it is not zero.
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.LengthMult
    End Function
End Class
