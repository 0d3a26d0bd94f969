''' <summary>
''' Returns the SupportPlateGap of the given Bottom as a Double.
''' </summary>
Friend NotInheritable Class SettingReaderD
    Friend Shared Function Read(ByVal b As Bottom) As Double
        Return b.SupportPlateGap
    End Function
End Class
