''' <summary>
''' Returns the BackEdgeShapeByNumber value of the given Bottom as a Double.
''' </summary>
Friend NotInheritable Class SettingReaderB
    Friend Shared Function Read(ByVal b As Bottom) As Double
        Return b.BackEdgeShapeByNumber
    End Function
End Class
