''' <summary>
''' Reads the MakeSubdD Boolean flag from the given Bottom object.
''' </summary>
Friend NotInheritable Class SettingReaderY
    Friend Shared Function Read(ByVal b As Bottom) As Boolean
        Return b.MakeSubdD
    End Function
End Class
