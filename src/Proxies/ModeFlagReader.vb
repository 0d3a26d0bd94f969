''' <summary>
''' Returns the Last's IsLeft flag exactly as it is stored.
''' </summary>
Friend NotInheritable Class ModeFlagReader
    Friend Shared Function GetValue(o As Last) As Boolean
        Return o.IsLeft
    End Function
End Class
