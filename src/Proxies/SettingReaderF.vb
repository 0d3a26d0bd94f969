''' <summary>
''' Reads the SnapComponentBodyBottomToSoleBottom Boolean flag from the given Bottom.
''' </summary>
Friend NotInheritable Class SettingReaderF
    Friend Shared Function Read(ByVal b As Bottom) As Boolean
        Return b.SnapComponentBodyBottomToSoleBottom
    End Function
End Class
