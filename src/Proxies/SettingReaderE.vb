''' <summary>
''' Reads the RetainFeatherEdge Boolean flag from the given Bottom object.
''' </summary>
Friend NotInheritable Class SettingReaderE
    Friend Shared Function Read(ByVal b As Bottom) As Boolean
        Return b.RetainFeatherEdge
    End Function
End Class
