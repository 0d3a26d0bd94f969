Friend NotInheritable Class ExtendedFlagReader
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ISCLbxyEditingFromWedgeAngle
    End Function
    Friend Shared Function GetFlag(o As DocumentSettings) As Boolean
        Return o.UpdateComponentBody
    End Function
    Friend Shared Function GetValue(s As DocumentSettings) As Object
        Return s.ShowExtremesCurves
    End Function
End Class
