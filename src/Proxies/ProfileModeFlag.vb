''' <summary>
''' Reads the FivePointMedialArchCurves flag of the given Insert.
''' </summary>
Friend NotInheritable Class ProfileModeFlag
    Friend Shared Function GetValue(o As Insert) As Boolean
        Return o.FivePointMedialArchCurves
    End Function
End Class
