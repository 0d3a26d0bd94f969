''' <summary>
''' Reads the ManualToeWallCurveExitAngles Boolean flag from the given Last object.
''' </summary>
Friend NotInheritable Class SettingReaderAB
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.ManualToeWallCurveExitAngles
    End Function
End Class
