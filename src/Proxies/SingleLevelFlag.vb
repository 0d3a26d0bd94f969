''' <summary>
''' Reads the Insert's SingleLevel Boolean unchanged.
''' </summary>
Friend NotInheritable Class SingleLevelFlag
    Friend Shared Function GetValue(o As Insert) As Boolean
        Return o.SingleLevel
    End Function
End Class
