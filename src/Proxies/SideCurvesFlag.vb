''' <summary>
''' Reads the Insert's SideCurvesEnabled Boolean unchanged.
''' </summary>
Friend NotInheritable Class SideCurvesFlag
    Friend Shared Function GetValue(o As Insert) As Boolean
        Return o.SideCurvesEnabled
    End Function
End Class
