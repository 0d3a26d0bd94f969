''' <summary>
''' IsSet returns the Foot's IsLeft flag, true only when IsLeft is true.
''' </summary>
Friend NotInheritable Class FootFlagCheck
    Friend Shared Function IsSet(o As Foot) As Boolean
        Return o.IsLeft
    End Function
End Class
