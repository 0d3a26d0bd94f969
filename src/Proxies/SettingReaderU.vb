''' <summary>
''' Returns the FeatherEdgeType of the given Last as a Double.
''' </summary>
Friend NotInheritable Class SettingReaderU
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.FeatherEdgeType
    End Function
End Class
