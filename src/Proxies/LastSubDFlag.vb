''' <summary>
''' Returns the last's MakeSubD flag exactly as stored.
''' </summary>
Friend NotInheritable Class LastSubDFlag
    Friend Shared Function GetValue(o As Last) As Boolean
        Return o.MakeSubD
    End Function
End Class
