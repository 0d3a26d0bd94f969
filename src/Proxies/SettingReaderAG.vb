''' <summary>
''' Reads the ManualBallBreakPointAngle Boolean flag from the given Last object.
''' </summary>
Friend NotInheritable Class SettingReaderAG
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.ManualBallBreakPointAngle
    End Function
End Class
